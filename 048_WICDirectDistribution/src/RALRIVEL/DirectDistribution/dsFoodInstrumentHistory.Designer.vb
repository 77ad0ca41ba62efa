Option Strict Off
Option Explicit On

Imports WIC.DirectDistribution
Namespace Global.WIC.DirectDistribution
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsFoodInstrumentHistory"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Public Class dsFoodInstrumentHistory
    Inherits Global.System.Data.DataSet

    Private tableFoodInstrumentItemsHistory As FoodInstrumentItemsHistoryDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("FoodInstrumentItemsHistory")) Is Nothing) Then
                MyBase.Tables.Add(New FoodInstrumentItemsHistoryDataTable(ds.Tables("FoodInstrumentItemsHistory")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property FoodInstrumentItemsHistory() As FoodInstrumentItemsHistoryDataTable
        Get
            Return Me.tableFoodInstrumentItemsHistory
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsFoodInstrumentHistory = CType(MyBase.Clone, dsFoodInstrumentHistory)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("FoodInstrumentItemsHistory")) Is Nothing) Then
                MyBase.Tables.Add(New FoodInstrumentItemsHistoryDataTable(ds.Tables("FoodInstrumentItemsHistory")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableFoodInstrumentItemsHistory = CType(MyBase.Tables("FoodInstrumentItemsHistory"), FoodInstrumentItemsHistoryDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFoodInstrumentItemsHistory) Is Nothing) Then
                Me.tableFoodInstrumentItemsHistory.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "dsFoodInstrumentHistory"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsFoodInstrumentHistory.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableFoodInstrumentItemsHistory = New FoodInstrumentItemsHistoryDataTable()
        MyBase.Tables.Add(Me.tableFoodInstrumentItemsHistory)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeFoodInstrumentItemsHistory() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsFoodInstrumentHistory = New dsFoodInstrumentHistory()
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
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    Public Delegate Sub FoodInstrumentItemsHistoryRowChangeEventHandler(ByVal sender As Object, ByVal e As FoodInstrumentItemsHistoryRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class FoodInstrumentItemsHistoryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnFoodInstrumentID As Global.System.Data.DataColumn

        Private columnSerialNo As Global.System.Data.DataColumn

        Private columnDistributionItemID As Global.System.Data.DataColumn

        Private columnDescription As Global.System.Data.DataColumn

        Private columnIssuedQty As Global.System.Data.DataColumn

        Private columnRedeemedQty As Global.System.Data.DataColumn

        Private columnFlag As Global.System.Data.DataColumn

        Private columnAvailableQty As Global.System.Data.DataColumn

        Private columnPurchaseDate As Global.System.Data.DataColumn

        Private columnPrevRedeemedQty As Global.System.Data.DataColumn

        Private columnInventoryLocationID As Global.System.Data.DataColumn

        Private columnInventoryLocationName As Global.System.Data.DataColumn

        Private columnUserID As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "FoodInstrumentItemsHistory"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FoodInstrumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodInstrumentID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SerialNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerialNo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DistributionItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistributionItemID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property IssuedQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuedQty
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property RedeemedQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRedeemedQty
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFlag
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AvailableQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvailableQty
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PurchaseDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PrevRedeemedQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrevRedeemedQty
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property InventoryLocationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInventoryLocationID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property InventoryLocationNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInventoryLocationName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentItemsHistoryRow
            Get
                Return CType(Me.Rows(index), FoodInstrumentItemsHistoryRow)
            End Get
        End Property

        Public Event FoodInstrumentItemsHistoryRowChanging As FoodInstrumentItemsHistoryRowChangeEventHandler

        Public Event FoodInstrumentItemsHistoryRowChanged As FoodInstrumentItemsHistoryRowChangeEventHandler

        Public Event FoodInstrumentItemsHistoryRowDeleting As FoodInstrumentItemsHistoryRowChangeEventHandler

        Public Event FoodInstrumentItemsHistoryRowDeleted As FoodInstrumentItemsHistoryRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddFoodInstrumentItemsHistoryRow(ByVal row As FoodInstrumentItemsHistoryRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddFoodInstrumentItemsHistoryRow(ByVal FoodInstrumentID As Long, ByVal SerialNo As String, ByVal DistributionItemID As Long, ByVal Description As String, ByVal IssuedQty As Double, ByVal RedeemedQty As Double, ByVal Flag As String, ByVal AvailableQty As Double, ByVal PurchaseDate As Date, ByVal PrevRedeemedQty As Double, ByVal InventoryLocationID As String, ByVal InventoryLocationName As String, ByVal UserID As String) As FoodInstrumentItemsHistoryRow
            Dim rowFoodInstrumentItemsHistoryRow As FoodInstrumentItemsHistoryRow = CType(Me.NewRow, FoodInstrumentItemsHistoryRow)
            Dim columnValuesArray() As Object = New Object() {FoodInstrumentID, SerialNo, DistributionItemID, Description, IssuedQty, RedeemedQty, Flag, AvailableQty, PurchaseDate, PrevRedeemedQty, InventoryLocationID, InventoryLocationName, UserID}
            rowFoodInstrumentItemsHistoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFoodInstrumentItemsHistoryRow)
            Return rowFoodInstrumentItemsHistoryRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FoodInstrumentItemsHistoryDataTable = CType(MyBase.Clone, FoodInstrumentItemsHistoryDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FoodInstrumentItemsHistoryDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnFoodInstrumentID = MyBase.Columns("FoodInstrumentID")
            Me.columnSerialNo = MyBase.Columns("SerialNo")
            Me.columnDistributionItemID = MyBase.Columns("DistributionItemID")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnIssuedQty = MyBase.Columns("IssuedQty")
            Me.columnRedeemedQty = MyBase.Columns("RedeemedQty")
            Me.columnFlag = MyBase.Columns("Flag")
            Me.columnAvailableQty = MyBase.Columns("AvailableQty")
            Me.columnPurchaseDate = MyBase.Columns("PurchaseDate")
            Me.columnPrevRedeemedQty = MyBase.Columns("PrevRedeemedQty")
            Me.columnInventoryLocationID = MyBase.Columns("InventoryLocationID")
            Me.columnInventoryLocationName = MyBase.Columns("InventoryLocationName")
            Me.columnUserID = MyBase.Columns("UserID")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnFoodInstrumentID = New Global.System.Data.DataColumn("FoodInstrumentID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodInstrumentID)
            Me.columnSerialNo = New Global.System.Data.DataColumn("SerialNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialNo)
            Me.columnDistributionItemID = New Global.System.Data.DataColumn("DistributionItemID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributionItemID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnIssuedQty = New Global.System.Data.DataColumn("IssuedQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuedQty)
            Me.columnRedeemedQty = New Global.System.Data.DataColumn("RedeemedQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRedeemedQty)
            Me.columnFlag = New Global.System.Data.DataColumn("Flag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlag)
            Me.columnAvailableQty = New Global.System.Data.DataColumn("AvailableQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvailableQty)
            Me.columnPurchaseDate = New Global.System.Data.DataColumn("PurchaseDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseDate)
            Me.columnPrevRedeemedQty = New Global.System.Data.DataColumn("PrevRedeemedQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrevRedeemedQty)
            Me.columnInventoryLocationID = New Global.System.Data.DataColumn("InventoryLocationID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInventoryLocationID)
            Me.columnInventoryLocationName = New Global.System.Data.DataColumn("InventoryLocationName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInventoryLocationName)
            Me.columnUserID = New Global.System.Data.DataColumn("UserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserID)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewFoodInstrumentItemsHistoryRow() As FoodInstrumentItemsHistoryRow
            Return CType(Me.NewRow, FoodInstrumentItemsHistoryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FoodInstrumentItemsHistoryRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FoodInstrumentItemsHistoryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.FoodInstrumentItemsHistoryRowChangedEvent) Is Nothing) Then
                RaiseEvent FoodInstrumentItemsHistoryRowChanged(Me, New FoodInstrumentItemsHistoryRowChangeEvent(CType(e.Row, FoodInstrumentItemsHistoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FoodInstrumentItemsHistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent FoodInstrumentItemsHistoryRowChanging(Me, New FoodInstrumentItemsHistoryRowChangeEvent(CType(e.Row, FoodInstrumentItemsHistoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FoodInstrumentItemsHistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent FoodInstrumentItemsHistoryRowDeleted(Me, New FoodInstrumentItemsHistoryRowChangeEvent(CType(e.Row, FoodInstrumentItemsHistoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.FoodInstrumentItemsHistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent FoodInstrumentItemsHistoryRowDeleting(Me, New FoodInstrumentItemsHistoryRowChangeEvent(CType(e.Row, FoodInstrumentItemsHistoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveFoodInstrumentItemsHistoryRow(ByVal row As FoodInstrumentItemsHistoryRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodInstrumentHistory = New dsFoodInstrumentHistory()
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
            attribute2.FixedValue = "FoodInstrumentItemsHistoryDataTable"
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
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class FoodInstrumentItemsHistoryRow
        Inherits Global.System.Data.DataRow

        Private tableFoodInstrumentItemsHistory As FoodInstrumentItemsHistoryDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFoodInstrumentItemsHistory = CType(Me.Table, FoodInstrumentItemsHistoryDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FoodInstrumentID() As Long
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.FoodInstrumentIDColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodInstrumentID' in table 'FoodInstrumentItemsHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableFoodInstrumentItemsHistory.FoodInstrumentIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SerialNo() As String
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.SerialNoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerialNo' in table 'FoodInstrumentItemsHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFoodInstrumentItemsHistory.SerialNoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DistributionItemID() As Long
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.DistributionItemIDColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistributionItemID' in table 'FoodInstrumentItemsHistory' is " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableFoodInstrumentItemsHistory.DistributionItemIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'FoodInstrumentItemsHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFoodInstrumentItemsHistory.DescriptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property IssuedQty() As Double
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.IssuedQtyColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssuedQty' in table 'FoodInstrumentItemsHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableFoodInstrumentItemsHistory.IssuedQtyColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RedeemedQty() As Double
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.RedeemedQtyColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RedeemedQty' in table 'FoodInstrumentItemsHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableFoodInstrumentItemsHistory.RedeemedQtyColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Flag() As String
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.FlagColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Flag' in table 'FoodInstrumentItemsHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFoodInstrumentItemsHistory.FlagColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AvailableQty() As Double
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.AvailableQtyColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AvailableQty' in table 'FoodInstrumentItemsHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableFoodInstrumentItemsHistory.AvailableQtyColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PurchaseDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.PurchaseDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseDate' in table 'FoodInstrumentItemsHistory' is DBNull." & _
                            "", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableFoodInstrumentItemsHistory.PurchaseDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PrevRedeemedQty() As Double
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.PrevRedeemedQtyColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrevRedeemedQty' in table 'FoodInstrumentItemsHistory' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableFoodInstrumentItemsHistory.PrevRedeemedQtyColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InventoryLocationID() As String
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.InventoryLocationIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InventoryLocationID' in table 'FoodInstrumentItemsHistory' is " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFoodInstrumentItemsHistory.InventoryLocationIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InventoryLocationName() As String
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.InventoryLocationNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InventoryLocationName' in table 'FoodInstrumentItemsHistory' is" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFoodInstrumentItemsHistory.InventoryLocationNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UserID() As String
            Get
                Try
                    Return CType(Me(Me.tableFoodInstrumentItemsHistory.UserIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserID' in table 'FoodInstrumentItemsHistory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableFoodInstrumentItemsHistory.UserIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFoodInstrumentIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.FoodInstrumentIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFoodInstrumentIDNull()
            Me(Me.tableFoodInstrumentItemsHistory.FoodInstrumentIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSerialNoNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.SerialNoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSerialNoNull()
            Me(Me.tableFoodInstrumentItemsHistory.SerialNoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDistributionItemIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.DistributionItemIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDistributionItemIDNull()
            Me(Me.tableFoodInstrumentItemsHistory.DistributionItemIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.DescriptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDescriptionNull()
            Me(Me.tableFoodInstrumentItemsHistory.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsIssuedQtyNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.IssuedQtyColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetIssuedQtyNull()
            Me(Me.tableFoodInstrumentItemsHistory.IssuedQtyColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsRedeemedQtyNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.RedeemedQtyColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetRedeemedQtyNull()
            Me(Me.tableFoodInstrumentItemsHistory.RedeemedQtyColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFlagNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.FlagColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFlagNull()
            Me(Me.tableFoodInstrumentItemsHistory.FlagColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAvailableQtyNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.AvailableQtyColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAvailableQtyNull()
            Me(Me.tableFoodInstrumentItemsHistory.AvailableQtyColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPurchaseDateNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.PurchaseDateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPurchaseDateNull()
            Me(Me.tableFoodInstrumentItemsHistory.PurchaseDateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPrevRedeemedQtyNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.PrevRedeemedQtyColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPrevRedeemedQtyNull()
            Me(Me.tableFoodInstrumentItemsHistory.PrevRedeemedQtyColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsInventoryLocationIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.InventoryLocationIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetInventoryLocationIDNull()
            Me(Me.tableFoodInstrumentItemsHistory.InventoryLocationIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsInventoryLocationNameNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.InventoryLocationNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetInventoryLocationNameNull()
            Me(Me.tableFoodInstrumentItemsHistory.InventoryLocationNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsUserIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodInstrumentItemsHistory.UserIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetUserIDNull()
            Me(Me.tableFoodInstrumentItemsHistory.UserIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class FoodInstrumentItemsHistoryRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As FoodInstrumentItemsHistoryRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As FoodInstrumentItemsHistoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As FoodInstrumentItemsHistoryRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

End Class
End Namespace
