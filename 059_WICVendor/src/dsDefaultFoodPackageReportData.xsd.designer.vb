'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsDefaultFoodPackageReportData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsDefaultFoodPackageReportData
    Inherits Global.System.Data.DataSet
    
    Private tableFoodPackageData As FoodPackageDataDataTable
    
    Private tableDataByPeerGroup As DataByPeerGroupDataTable
    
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
            If (Not (ds.Tables("FoodPackageData")) Is Nothing) Then
                MyBase.Tables.Add(New FoodPackageDataDataTable(ds.Tables("FoodPackageData")))
            End If
            If (Not (ds.Tables("DataByPeerGroup")) Is Nothing) Then
                MyBase.Tables.Add(New DataByPeerGroupDataTable(ds.Tables("DataByPeerGroup")))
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
    Public ReadOnly Property FoodPackageData() As FoodPackageDataDataTable
        Get
            Return Me.tableFoodPackageData
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DataByPeerGroup() As DataByPeerGroupDataTable
        Get
            Return Me.tableDataByPeerGroup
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
        Dim cln As dsDefaultFoodPackageReportData = CType(MyBase.Clone,dsDefaultFoodPackageReportData)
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
            If (Not (ds.Tables("FoodPackageData")) Is Nothing) Then
                MyBase.Tables.Add(New FoodPackageDataDataTable(ds.Tables("FoodPackageData")))
            End If
            If (Not (ds.Tables("DataByPeerGroup")) Is Nothing) Then
                MyBase.Tables.Add(New DataByPeerGroupDataTable(ds.Tables("DataByPeerGroup")))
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
        Me.tableFoodPackageData = CType(MyBase.Tables("FoodPackageData"),FoodPackageDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFoodPackageData) Is Nothing) Then
                Me.tableFoodPackageData.InitVars
            End If
        End If
        Me.tableDataByPeerGroup = CType(MyBase.Tables("DataByPeerGroup"),DataByPeerGroupDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDataByPeerGroup) Is Nothing) Then
                Me.tableDataByPeerGroup.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsDefaultFoodPackageReportData"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsDefaultFoodPackageReportData.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableFoodPackageData = New FoodPackageDataDataTable
        MyBase.Tables.Add(Me.tableFoodPackageData)
        Me.tableDataByPeerGroup = New DataByPeerGroupDataTable
        MyBase.Tables.Add(Me.tableDataByPeerGroup)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFoodPackageData() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDataByPeerGroup() As Boolean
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
        Dim ds As dsDefaultFoodPackageReportData = New dsDefaultFoodPackageReportData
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub FoodPackageDataRowChangeEventHandler(ByVal sender As Object, ByVal e As FoodPackageDataRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub DataByPeerGroupRowChangeEventHandler(ByVal sender As Object, ByVal e As DataByPeerGroupRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class FoodPackageDataDataTable
        Inherits Global.System.Data.TypedTableBase(Of FoodPackageDataRow)
        
        Private columnWICStatus As Global.System.Data.DataColumn
        
        Private columnFullWICStatus As Global.System.Data.DataColumn
        
        Private columnFoodPackageID As Global.System.Data.DataColumn
        
        Private columnFoodPackageName As Global.System.Data.DataColumn
        
        Private columnFoodItemID As Global.System.Data.DataColumn
        
        Private columnFoodItemDescription As Global.System.Data.DataColumn
        
        Private columnFoodItemQty As Global.System.Data.DataColumn
        
        Private columnDistItemID As Global.System.Data.DataColumn
        
        Private columnDistItemDescription As Global.System.Data.DataColumn
        
        Private columnDistItemQty As Global.System.Data.DataColumn
        
        Private columnDistMultiplier As Global.System.Data.DataColumn
        
        Private columnRemainder As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FoodPackageData"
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
        Public ReadOnly Property WICStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FullWICStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFullWICStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodPackageIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodPackageID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodPackageNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodPackageName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodItemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodItemDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodItemDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodItemQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodItemQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistItemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistItemDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistItemDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistItemQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistItemQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistMultiplierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistMultiplier
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemainderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemainder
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As FoodPackageDataRow
            Get
                Return CType(Me.Rows(index),FoodPackageDataRow)
            End Get
        End Property
        
        Public Event FoodPackageDataRowChanging As FoodPackageDataRowChangeEventHandler
        
        Public Event FoodPackageDataRowChanged As FoodPackageDataRowChangeEventHandler
        
        Public Event FoodPackageDataRowDeleting As FoodPackageDataRowChangeEventHandler
        
        Public Event FoodPackageDataRowDeleted As FoodPackageDataRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFoodPackageDataRow(ByVal row As FoodPackageDataRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFoodPackageDataRow( _
                    ByVal WICStatus As String,  _
                    ByVal FullWICStatus As String,  _
                    ByVal FoodPackageID As Integer,  _
                    ByVal FoodPackageName As String,  _
                    ByVal FoodItemID As Integer,  _
                    ByVal FoodItemDescription As String,  _
                    ByVal FoodItemQty As Single,  _
                    ByVal DistItemID As Integer,  _
                    ByVal DistItemDescription As String,  _
                    ByVal DistItemQty As Single,  _
                    ByVal DistMultiplier As Single,  _
                    ByVal Remainder As Single) As FoodPackageDataRow
            Dim rowFoodPackageDataRow As FoodPackageDataRow = CType(Me.NewRow,FoodPackageDataRow)
            Dim columnValuesArray() As Object = New Object() {WICStatus, FullWICStatus, FoodPackageID, FoodPackageName, FoodItemID, FoodItemDescription, FoodItemQty, DistItemID, DistItemDescription, DistItemQty, DistMultiplier, Remainder}
            rowFoodPackageDataRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFoodPackageDataRow)
            Return rowFoodPackageDataRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FoodPackageDataDataTable = CType(MyBase.Clone,FoodPackageDataDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FoodPackageDataDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnWICStatus = MyBase.Columns("WICStatus")
            Me.columnFullWICStatus = MyBase.Columns("FullWICStatus")
            Me.columnFoodPackageID = MyBase.Columns("FoodPackageID")
            Me.columnFoodPackageName = MyBase.Columns("FoodPackageName")
            Me.columnFoodItemID = MyBase.Columns("FoodItemID")
            Me.columnFoodItemDescription = MyBase.Columns("FoodItemDescription")
            Me.columnFoodItemQty = MyBase.Columns("FoodItemQty")
            Me.columnDistItemID = MyBase.Columns("DistItemID")
            Me.columnDistItemDescription = MyBase.Columns("DistItemDescription")
            Me.columnDistItemQty = MyBase.Columns("DistItemQty")
            Me.columnDistMultiplier = MyBase.Columns("DistMultiplier")
            Me.columnRemainder = MyBase.Columns("Remainder")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnWICStatus = New Global.System.Data.DataColumn("WICStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICStatus)
            Me.columnFullWICStatus = New Global.System.Data.DataColumn("FullWICStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFullWICStatus)
            Me.columnFoodPackageID = New Global.System.Data.DataColumn("FoodPackageID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodPackageID)
            Me.columnFoodPackageName = New Global.System.Data.DataColumn("FoodPackageName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodPackageName)
            Me.columnFoodItemID = New Global.System.Data.DataColumn("FoodItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodItemID)
            Me.columnFoodItemDescription = New Global.System.Data.DataColumn("FoodItemDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodItemDescription)
            Me.columnFoodItemQty = New Global.System.Data.DataColumn("FoodItemQty", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodItemQty)
            Me.columnDistItemID = New Global.System.Data.DataColumn("DistItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistItemID)
            Me.columnDistItemDescription = New Global.System.Data.DataColumn("DistItemDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistItemDescription)
            Me.columnDistItemQty = New Global.System.Data.DataColumn("DistItemQty", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistItemQty)
            Me.columnDistMultiplier = New Global.System.Data.DataColumn("DistMultiplier", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistMultiplier)
            Me.columnRemainder = New Global.System.Data.DataColumn("Remainder", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemainder)
            Me.columnWICStatus.DefaultValue = CType("",String)
            Me.columnFullWICStatus.DefaultValue = CType("",String)
            Me.columnFoodPackageID.DefaultValue = CType(0,Integer)
            Me.columnFoodPackageName.DefaultValue = CType("",String)
            Me.columnFoodItemID.DefaultValue = CType(0,Integer)
            Me.columnFoodItemDescription.DefaultValue = CType("",String)
            Me.columnFoodItemQty.DefaultValue = CType(0,Single)
            Me.columnDistItemID.DefaultValue = CType(0,Integer)
            Me.columnDistItemDescription.DefaultValue = CType("",String)
            Me.columnDistItemQty.DefaultValue = CType(0,Single)
            Me.columnDistMultiplier.DefaultValue = CType(0,Single)
            Me.columnRemainder.DefaultValue = CType(0,Single)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFoodPackageDataRow() As FoodPackageDataRow
            Return CType(Me.NewRow,FoodPackageDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FoodPackageDataRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FoodPackageDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent FoodPackageDataRowChanged(Me, New FoodPackageDataRowChangeEvent(CType(e.Row,FoodPackageDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent FoodPackageDataRowChanging(Me, New FoodPackageDataRowChangeEvent(CType(e.Row,FoodPackageDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent FoodPackageDataRowDeleted(Me, New FoodPackageDataRowChangeEvent(CType(e.Row,FoodPackageDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent FoodPackageDataRowDeleting(Me, New FoodPackageDataRowChangeEvent(CType(e.Row,FoodPackageDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFoodPackageDataRow(ByVal row As FoodPackageDataRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsDefaultFoodPackageReportData = New dsDefaultFoodPackageReportData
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
            attribute2.FixedValue = "FoodPackageDataDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class DataByPeerGroupDataTable
        Inherits Global.System.Data.TypedTableBase(Of DataByPeerGroupRow)
        
        Private columnWICStatus As Global.System.Data.DataColumn
        
        Private columnFoodPackageID As Global.System.Data.DataColumn
        
        Private columnPeerGroup As Global.System.Data.DataColumn
        
        Private columnPeerGroupDescription As Global.System.Data.DataColumn
        
        Private columnOverridePercent As Global.System.Data.DataColumn
        
        Private columnDistItemID As Global.System.Data.DataColumn
        
        Private columnDistItemDescription As Global.System.Data.DataColumn
        
        Private columnDistItemQty As Global.System.Data.DataColumn
        
        Private columnAveragePrice As Global.System.Data.DataColumn
        
        Private columnOverridePrice As Global.System.Data.DataColumn
        
        Private columnMARPrice As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DataByPeerGroup"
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
        Public ReadOnly Property WICStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodPackageIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodPackageID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PeerGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPeerGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PeerGroupDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPeerGroupDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OverridePercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverridePercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistItemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistItemDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistItemDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistItemQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistItemQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AveragePriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAveragePrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OverridePriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverridePrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MARPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMARPrice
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DataByPeerGroupRow
            Get
                Return CType(Me.Rows(index),DataByPeerGroupRow)
            End Get
        End Property
        
        Public Event DataByPeerGroupRowChanging As DataByPeerGroupRowChangeEventHandler
        
        Public Event DataByPeerGroupRowChanged As DataByPeerGroupRowChangeEventHandler
        
        Public Event DataByPeerGroupRowDeleting As DataByPeerGroupRowChangeEventHandler
        
        Public Event DataByPeerGroupRowDeleted As DataByPeerGroupRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDataByPeerGroupRow(ByVal row As DataByPeerGroupRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDataByPeerGroupRow( _
                    ByVal WICStatus As String,  _
                    ByVal FoodPackageID As Integer,  _
                    ByVal PeerGroup As String,  _
                    ByVal PeerGroupDescription As String,  _
                    ByVal OverridePercent As String,  _
                    ByVal DistItemID As Integer,  _
                    ByVal DistItemDescription As String,  _
                    ByVal DistItemQty As Single,  _
                    ByVal AveragePrice As Single,  _
                    ByVal OverridePrice As Single,  _
                    ByVal MARPrice As Single) As DataByPeerGroupRow
            Dim rowDataByPeerGroupRow As DataByPeerGroupRow = CType(Me.NewRow,DataByPeerGroupRow)
            Dim columnValuesArray() As Object = New Object() {WICStatus, FoodPackageID, PeerGroup, PeerGroupDescription, OverridePercent, DistItemID, DistItemDescription, DistItemQty, AveragePrice, OverridePrice, MARPrice}
            rowDataByPeerGroupRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDataByPeerGroupRow)
            Return rowDataByPeerGroupRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DataByPeerGroupDataTable = CType(MyBase.Clone,DataByPeerGroupDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataByPeerGroupDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnWICStatus = MyBase.Columns("WICStatus")
            Me.columnFoodPackageID = MyBase.Columns("FoodPackageID")
            Me.columnPeerGroup = MyBase.Columns("PeerGroup")
            Me.columnPeerGroupDescription = MyBase.Columns("PeerGroupDescription")
            Me.columnOverridePercent = MyBase.Columns("OverridePercent")
            Me.columnDistItemID = MyBase.Columns("DistItemID")
            Me.columnDistItemDescription = MyBase.Columns("DistItemDescription")
            Me.columnDistItemQty = MyBase.Columns("DistItemQty")
            Me.columnAveragePrice = MyBase.Columns("AveragePrice")
            Me.columnOverridePrice = MyBase.Columns("OverridePrice")
            Me.columnMARPrice = MyBase.Columns("MARPrice")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnWICStatus = New Global.System.Data.DataColumn("WICStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICStatus)
            Me.columnFoodPackageID = New Global.System.Data.DataColumn("FoodPackageID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodPackageID)
            Me.columnPeerGroup = New Global.System.Data.DataColumn("PeerGroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeerGroup)
            Me.columnPeerGroupDescription = New Global.System.Data.DataColumn("PeerGroupDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeerGroupDescription)
            Me.columnOverridePercent = New Global.System.Data.DataColumn("OverridePercent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverridePercent)
            Me.columnDistItemID = New Global.System.Data.DataColumn("DistItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistItemID)
            Me.columnDistItemDescription = New Global.System.Data.DataColumn("DistItemDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistItemDescription)
            Me.columnDistItemQty = New Global.System.Data.DataColumn("DistItemQty", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistItemQty)
            Me.columnAveragePrice = New Global.System.Data.DataColumn("AveragePrice", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAveragePrice)
            Me.columnOverridePrice = New Global.System.Data.DataColumn("OverridePrice", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverridePrice)
            Me.columnMARPrice = New Global.System.Data.DataColumn("MARPrice", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMARPrice)
            Me.columnWICStatus.DefaultValue = CType("",String)
            Me.columnFoodPackageID.DefaultValue = CType(0,Integer)
            Me.columnPeerGroup.DefaultValue = CType("",String)
            Me.columnPeerGroupDescription.DefaultValue = CType("",String)
            Me.columnDistItemID.DefaultValue = CType(0,Integer)
            Me.columnDistItemDescription.DefaultValue = CType("",String)
            Me.columnDistItemQty.DefaultValue = CType(0,Single)
            Me.columnAveragePrice.DefaultValue = CType(0,Single)
            Me.columnOverridePrice.DefaultValue = CType(0,Single)
            Me.columnMARPrice.DefaultValue = CType(0,Single)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDataByPeerGroupRow() As DataByPeerGroupRow
            Return CType(Me.NewRow,DataByPeerGroupRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataByPeerGroupRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataByPeerGroupRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DataByPeerGroupRowChanged(Me, New DataByPeerGroupRowChangeEvent(CType(e.Row,DataByPeerGroupRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DataByPeerGroupRowChanging(Me, New DataByPeerGroupRowChangeEvent(CType(e.Row,DataByPeerGroupRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DataByPeerGroupRowDeleted(Me, New DataByPeerGroupRowChangeEvent(CType(e.Row,DataByPeerGroupRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DataByPeerGroupRowDeleting(Me, New DataByPeerGroupRowChangeEvent(CType(e.Row,DataByPeerGroupRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDataByPeerGroupRow(ByVal row As DataByPeerGroupRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsDefaultFoodPackageReportData = New dsDefaultFoodPackageReportData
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
            attribute2.FixedValue = "DataByPeerGroupDataTable"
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
    Public Class FoodPackageDataRow
        Inherits Global.System.Data.DataRow
        
        Private tableFoodPackageData As FoodPackageDataDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFoodPackageData = CType(Me.Table,FoodPackageDataDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICStatus() As String
            Get
                If Me.IsWICStatusNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFoodPackageData.WICStatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFoodPackageData.WICStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullWICStatus() As String
            Get
                If Me.IsFullWICStatusNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFoodPackageData.FullWICStatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFoodPackageData.FullWICStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodPackageID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFoodPackageData.FoodPackageIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodPackageID' in table 'FoodPackageData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodPackageData.FoodPackageIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodPackageName() As String
            Get
                If Me.IsFoodPackageNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFoodPackageData.FoodPackageNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFoodPackageData.FoodPackageNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodItemID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFoodPackageData.FoodItemIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodItemID' in table 'FoodPackageData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodPackageData.FoodItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodItemDescription() As String
            Get
                If Me.IsFoodItemDescriptionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFoodPackageData.FoodItemDescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFoodPackageData.FoodItemDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodItemQty() As Single
            Get
                Try 
                    Return CType(Me(Me.tableFoodPackageData.FoodItemQtyColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodItemQty' in table 'FoodPackageData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodPackageData.FoodItemQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistItemID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFoodPackageData.DistItemIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistItemID' in table 'FoodPackageData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodPackageData.DistItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistItemDescription() As String
            Get
                If Me.IsDistItemDescriptionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFoodPackageData.DistItemDescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFoodPackageData.DistItemDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistItemQty() As Single
            Get
                Try 
                    Return CType(Me(Me.tableFoodPackageData.DistItemQtyColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistItemQty' in table 'FoodPackageData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodPackageData.DistItemQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistMultiplier() As Single
            Get
                Try 
                    Return CType(Me(Me.tableFoodPackageData.DistMultiplierColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistMultiplier' in table 'FoodPackageData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodPackageData.DistMultiplierColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remainder() As Single
            Get
                Try 
                    Return CType(Me(Me.tableFoodPackageData.RemainderColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remainder' in table 'FoodPackageData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodPackageData.RemainderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWICStatusNull() As Boolean
            Return Me.IsNull(Me.tableFoodPackageData.WICStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWICStatusNull()
            Me(Me.tableFoodPackageData.WICStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFullWICStatusNull() As Boolean
            Return Me.IsNull(Me.tableFoodPackageData.FullWICStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFullWICStatusNull()
            Me(Me.tableFoodPackageData.FullWICStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodPackageIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodPackageData.FoodPackageIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodPackageIDNull()
            Me(Me.tableFoodPackageData.FoodPackageIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodPackageNameNull() As Boolean
            Return Me.IsNull(Me.tableFoodPackageData.FoodPackageNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodPackageNameNull()
            Me(Me.tableFoodPackageData.FoodPackageNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodItemIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodPackageData.FoodItemIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodItemIDNull()
            Me(Me.tableFoodPackageData.FoodItemIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodItemDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableFoodPackageData.FoodItemDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodItemDescriptionNull()
            Me(Me.tableFoodPackageData.FoodItemDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodItemQtyNull() As Boolean
            Return Me.IsNull(Me.tableFoodPackageData.FoodItemQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodItemQtyNull()
            Me(Me.tableFoodPackageData.FoodItemQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistItemIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodPackageData.DistItemIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistItemIDNull()
            Me(Me.tableFoodPackageData.DistItemIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistItemDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableFoodPackageData.DistItemDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistItemDescriptionNull()
            Me(Me.tableFoodPackageData.DistItemDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistItemQtyNull() As Boolean
            Return Me.IsNull(Me.tableFoodPackageData.DistItemQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistItemQtyNull()
            Me(Me.tableFoodPackageData.DistItemQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistMultiplierNull() As Boolean
            Return Me.IsNull(Me.tableFoodPackageData.DistMultiplierColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistMultiplierNull()
            Me(Me.tableFoodPackageData.DistMultiplierColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemainderNull() As Boolean
            Return Me.IsNull(Me.tableFoodPackageData.RemainderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemainderNull()
            Me(Me.tableFoodPackageData.RemainderColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DataByPeerGroupRow
        Inherits Global.System.Data.DataRow
        
        Private tableDataByPeerGroup As DataByPeerGroupDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDataByPeerGroup = CType(Me.Table,DataByPeerGroupDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICStatus() As String
            Get
                If Me.IsWICStatusNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDataByPeerGroup.WICStatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDataByPeerGroup.WICStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodPackageID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataByPeerGroup.FoodPackageIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodPackageID' in table 'DataByPeerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataByPeerGroup.FoodPackageIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PeerGroup() As String
            Get
                If Me.IsPeerGroupNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDataByPeerGroup.PeerGroupColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDataByPeerGroup.PeerGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PeerGroupDescription() As String
            Get
                If Me.IsPeerGroupDescriptionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDataByPeerGroup.PeerGroupDescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDataByPeerGroup.PeerGroupDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OverridePercent() As String
            Get
                Try 
                    Return CType(Me(Me.tableDataByPeerGroup.OverridePercentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverridePercent' in table 'DataByPeerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataByPeerGroup.OverridePercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistItemID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDataByPeerGroup.DistItemIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistItemID' in table 'DataByPeerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataByPeerGroup.DistItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistItemDescription() As String
            Get
                If Me.IsDistItemDescriptionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDataByPeerGroup.DistItemDescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDataByPeerGroup.DistItemDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistItemQty() As Single
            Get
                Try 
                    Return CType(Me(Me.tableDataByPeerGroup.DistItemQtyColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistItemQty' in table 'DataByPeerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataByPeerGroup.DistItemQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AveragePrice() As Single
            Get
                Try 
                    Return CType(Me(Me.tableDataByPeerGroup.AveragePriceColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AveragePrice' in table 'DataByPeerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataByPeerGroup.AveragePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OverridePrice() As Single
            Get
                Try 
                    Return CType(Me(Me.tableDataByPeerGroup.OverridePriceColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverridePrice' in table 'DataByPeerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataByPeerGroup.OverridePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MARPrice() As Single
            Get
                Try 
                    Return CType(Me(Me.tableDataByPeerGroup.MARPriceColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MARPrice' in table 'DataByPeerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDataByPeerGroup.MARPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWICStatusNull() As Boolean
            Return Me.IsNull(Me.tableDataByPeerGroup.WICStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWICStatusNull()
            Me(Me.tableDataByPeerGroup.WICStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodPackageIDNull() As Boolean
            Return Me.IsNull(Me.tableDataByPeerGroup.FoodPackageIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodPackageIDNull()
            Me(Me.tableDataByPeerGroup.FoodPackageIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPeerGroupNull() As Boolean
            Return Me.IsNull(Me.tableDataByPeerGroup.PeerGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPeerGroupNull()
            Me(Me.tableDataByPeerGroup.PeerGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPeerGroupDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableDataByPeerGroup.PeerGroupDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPeerGroupDescriptionNull()
            Me(Me.tableDataByPeerGroup.PeerGroupDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOverridePercentNull() As Boolean
            Return Me.IsNull(Me.tableDataByPeerGroup.OverridePercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOverridePercentNull()
            Me(Me.tableDataByPeerGroup.OverridePercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistItemIDNull() As Boolean
            Return Me.IsNull(Me.tableDataByPeerGroup.DistItemIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistItemIDNull()
            Me(Me.tableDataByPeerGroup.DistItemIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistItemDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableDataByPeerGroup.DistItemDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistItemDescriptionNull()
            Me(Me.tableDataByPeerGroup.DistItemDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistItemQtyNull() As Boolean
            Return Me.IsNull(Me.tableDataByPeerGroup.DistItemQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistItemQtyNull()
            Me(Me.tableDataByPeerGroup.DistItemQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAveragePriceNull() As Boolean
            Return Me.IsNull(Me.tableDataByPeerGroup.AveragePriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAveragePriceNull()
            Me(Me.tableDataByPeerGroup.AveragePriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOverridePriceNull() As Boolean
            Return Me.IsNull(Me.tableDataByPeerGroup.OverridePriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOverridePriceNull()
            Me(Me.tableDataByPeerGroup.OverridePriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMARPriceNull() As Boolean
            Return Me.IsNull(Me.tableDataByPeerGroup.MARPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMARPriceNull()
            Me(Me.tableDataByPeerGroup.MARPriceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FoodPackageDataRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FoodPackageDataRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FoodPackageDataRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FoodPackageDataRow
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
    Public Class DataByPeerGroupRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DataByPeerGroupRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DataByPeerGroupRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DataByPeerGroupRow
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
