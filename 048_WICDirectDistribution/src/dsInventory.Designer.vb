Option Strict Off
Option Explicit On

<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.ComponentModel.ToolboxItem(true),  _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 System.Xml.Serialization.XmlRootAttribute("dsInventory"),  _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsInventory
    Inherits System.Data.DataSet
    
    Private tableCVBInventory As CVBInventoryDataTable
    
    Private tableTransactionTypes As TransactionTypesDataTable
    
    Private tableCVBUPCs As CVBUPCsDataTable
    
    Private tableAllowableUPCs As AllowableUPCsDataTable
    
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("CVBInventory")) Is Nothing) Then
                MyBase.Tables.Add(New CVBInventoryDataTable(ds.Tables("CVBInventory")))
            End If
            If (Not (ds.Tables("TransactionTypes")) Is Nothing) Then
                MyBase.Tables.Add(New TransactionTypesDataTable(ds.Tables("TransactionTypes")))
            End If
            If (Not (ds.Tables("CVBUPCs")) Is Nothing) Then
                MyBase.Tables.Add(New CVBUPCsDataTable(ds.Tables("CVBUPCs")))
            End If
            If (Not (ds.Tables("AllowableUPCs")) Is Nothing) Then
                MyBase.Tables.Add(New AllowableUPCsDataTable(ds.Tables("AllowableUPCs")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CVBInventory() As CVBInventoryDataTable
        Get
            Return Me.tableCVBInventory
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TransactionTypes() As TransactionTypesDataTable
        Get
            Return Me.tableTransactionTypes
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CVBUPCs() As CVBUPCsDataTable
        Get
            Return Me.tableCVBUPCs
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AllowableUPCs() As AllowableUPCsDataTable
        Get
            Return Me.tableAllowableUPCs
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.BrowsableAttribute(true),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsInventory = CType(MyBase.Clone,dsInventory)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("CVBInventory")) Is Nothing) Then
                MyBase.Tables.Add(New CVBInventoryDataTable(ds.Tables("CVBInventory")))
            End If
            If (Not (ds.Tables("TransactionTypes")) Is Nothing) Then
                MyBase.Tables.Add(New TransactionTypesDataTable(ds.Tables("TransactionTypes")))
            End If
            If (Not (ds.Tables("CVBUPCs")) Is Nothing) Then
                MyBase.Tables.Add(New CVBUPCsDataTable(ds.Tables("CVBUPCs")))
            End If
            If (Not (ds.Tables("AllowableUPCs")) Is Nothing) Then
                MyBase.Tables.Add(New AllowableUPCsDataTable(ds.Tables("AllowableUPCs")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableCVBInventory = CType(MyBase.Tables("CVBInventory"),CVBInventoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCVBInventory) Is Nothing) Then
                Me.tableCVBInventory.InitVars
            End If
        End If
        Me.tableTransactionTypes = CType(MyBase.Tables("TransactionTypes"),TransactionTypesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTransactionTypes) Is Nothing) Then
                Me.tableTransactionTypes.InitVars
            End If
        End If
        Me.tableCVBUPCs = CType(MyBase.Tables("CVBUPCs"),CVBUPCsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCVBUPCs) Is Nothing) Then
                Me.tableCVBUPCs.InitVars
            End If
        End If
        Me.tableAllowableUPCs = CType(MyBase.Tables("AllowableUPCs"),AllowableUPCsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAllowableUPCs) Is Nothing) Then
                Me.tableAllowableUPCs.InitVars
            End If
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsInventory"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsInventory.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCVBInventory = New CVBInventoryDataTable()
        MyBase.Tables.Add(Me.tableCVBInventory)
        Me.tableTransactionTypes = New TransactionTypesDataTable()
        MyBase.Tables.Add(Me.tableTransactionTypes)
        Me.tableCVBUPCs = New CVBUPCsDataTable()
        MyBase.Tables.Add(Me.tableCVBUPCs)
        Me.tableAllowableUPCs = New AllowableUPCsDataTable()
        MyBase.Tables.Add(Me.tableAllowableUPCs)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCVBInventory() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTransactionTypes() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCVBUPCs() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAllowableUPCs() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsInventory = New dsInventory()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Try 
                Dim schema As System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    
    Public Delegate Sub CVBInventoryRowChangeEventHandler(ByVal sender As Object, ByVal e As CVBInventoryRowChangeEvent)
    
    Public Delegate Sub TransactionTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As TransactionTypesRowChangeEvent)
    
    Public Delegate Sub CVBUPCsRowChangeEventHandler(ByVal sender As Object, ByVal e As CVBUPCsRowChangeEvent)
    
    Public Delegate Sub AllowableUPCsRowChangeEventHandler(ByVal sender As Object, ByVal e As AllowableUPCsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CVBInventoryDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnKeyIndex As System.Data.DataColumn
        
        Private columnLocationID As System.Data.DataColumn
        
        Private columnBatchID As System.Data.DataColumn
        
        Private columnTransactionTypeID As System.Data.DataColumn
        
        Private columnTransactionType As System.Data.DataColumn
        
        Private columnTransactionDate As System.Data.DataColumn
        
        Private columnUPCCd As System.Data.DataColumn
        
        Private columnQuantity As System.Data.DataColumn
        
        Private columnIsEmpty As System.Data.DataColumn
        
        Private columnPrice As System.Data.DataColumn
        
        Private columnPricePerQuantity As System.Data.DataColumn
        
        Private columnCREATEUSERID As System.Data.DataColumn
        
        Private columnCREATEDTTM As System.Data.DataColumn
        
        Private columnMODIFYUSERID As System.Data.DataColumn
        
        Private columnMODIFYDTTM As System.Data.DataColumn
        
        Private columnModificationFlag As System.Data.DataColumn
        
        Private columnUpcDescription As System.Data.DataColumn
        
        Private columnUnitOfMeasureCD As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CVBInventory"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KeyIndexColumn() As System.Data.DataColumn
            Get
                Return Me.columnKeyIndex
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LocationIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnLocationID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BatchIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnBatchID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnTransactionTypeID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionTypeColumn() As System.Data.DataColumn
            Get
                Return Me.columnTransactionType
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionDateColumn() As System.Data.DataColumn
            Get
                Return Me.columnTransactionDate
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UPCCdColumn() As System.Data.DataColumn
            Get
                Return Me.columnUPCCd
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuantityColumn() As System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsEmptyColumn() As System.Data.DataColumn
            Get
                Return Me.columnIsEmpty
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PriceColumn() As System.Data.DataColumn
            Get
                Return Me.columnPrice
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PricePerQuantityColumn() As System.Data.DataColumn
            Get
                Return Me.columnPricePerQuantity
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CREATEUSERIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnCREATEUSERID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CREATEDTTMColumn() As System.Data.DataColumn
            Get
                Return Me.columnCREATEDTTM
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MODIFYUSERIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnMODIFYUSERID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MODIFYDTTMColumn() As System.Data.DataColumn
            Get
                Return Me.columnMODIFYDTTM
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModificationFlagColumn() As System.Data.DataColumn
            Get
                Return Me.columnModificationFlag
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpcDescriptionColumn() As System.Data.DataColumn
            Get
                Return Me.columnUpcDescription
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UnitOfMeasureCDColumn() As System.Data.DataColumn
            Get
                Return Me.columnUnitOfMeasureCD
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CVBInventoryRow
            Get
                Return CType(Me.Rows(index),CVBInventoryRow)
            End Get
        End Property
        
        Public Event CVBInventoryRowChanging As CVBInventoryRowChangeEventHandler
        
        Public Event CVBInventoryRowChanged As CVBInventoryRowChangeEventHandler
        
        Public Event CVBInventoryRowDeleting As CVBInventoryRowChangeEventHandler
        
        Public Event CVBInventoryRowDeleted As CVBInventoryRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCVBInventoryRow(ByVal row As CVBInventoryRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCVBInventoryRow(ByVal KeyIndex As Long, ByVal LocationID As Long, ByVal BatchID As Long, ByVal TransactionTypeID As String, ByVal TransactionType As String, ByVal TransactionDate As Date, ByVal UPCCd As String, ByVal Quantity As Double, ByVal IsEmpty As String, ByVal Price As Double, ByVal PricePerQuantity As Double, ByVal CREATEUSERID As String, ByVal CREATEDTTM As Date, ByVal MODIFYUSERID As String, ByVal MODIFYDTTM As Date, ByVal ModificationFlag As String, ByVal UpcDescription As String, ByVal UnitOfMeasureCD As String) As CVBInventoryRow
            Dim rowCVBInventoryRow As CVBInventoryRow = CType(Me.NewRow,CVBInventoryRow)
            Dim columnValuesArray() As Object = New Object() {KeyIndex, LocationID, BatchID, TransactionTypeID, TransactionType, TransactionDate, UPCCd, Quantity, IsEmpty, Price, PricePerQuantity, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, ModificationFlag, UpcDescription, UnitOfMeasureCD}
            rowCVBInventoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCVBInventoryRow)
            Return rowCVBInventoryRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByKeyIndex(ByVal KeyIndex As Long) As CVBInventoryRow
            Return CType(Me.Rows.Find(New Object() {KeyIndex}),CVBInventoryRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As CVBInventoryDataTable = CType(MyBase.Clone,CVBInventoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CVBInventoryDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnKeyIndex = MyBase.Columns("KeyIndex")
            Me.columnLocationID = MyBase.Columns("LocationID")
            Me.columnBatchID = MyBase.Columns("BatchID")
            Me.columnTransactionTypeID = MyBase.Columns("TransactionTypeID")
            Me.columnTransactionType = MyBase.Columns("TransactionType")
            Me.columnTransactionDate = MyBase.Columns("TransactionDate")
            Me.columnUPCCd = MyBase.Columns("UPCCd")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnIsEmpty = MyBase.Columns("IsEmpty")
            Me.columnPrice = MyBase.Columns("Price")
            Me.columnPricePerQuantity = MyBase.Columns("PricePerQuantity")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
            Me.columnModificationFlag = MyBase.Columns("ModificationFlag")
            Me.columnUpcDescription = MyBase.Columns("UpcDescription")
            Me.columnUnitOfMeasureCD = MyBase.Columns("UnitOfMeasureCD")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnKeyIndex = New System.Data.DataColumn("KeyIndex", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeyIndex)
            Me.columnLocationID = New System.Data.DataColumn("LocationID", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocationID)
            Me.columnBatchID = New System.Data.DataColumn("BatchID", GetType(System.Int64), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBatchID)
            Me.columnTransactionTypeID = New System.Data.DataColumn("TransactionTypeID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionTypeID)
            Me.columnTransactionType = New System.Data.DataColumn("TransactionType", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionType)
            Me.columnTransactionDate = New System.Data.DataColumn("TransactionDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionDate)
            Me.columnUPCCd = New System.Data.DataColumn("UPCCd", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCCd)
            Me.columnQuantity = New System.Data.DataColumn("Quantity", GetType(System.Double), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnIsEmpty = New System.Data.DataColumn("IsEmpty", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsEmpty)
            Me.columnPrice = New System.Data.DataColumn("Price", GetType(System.Double), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrice)
            Me.columnPricePerQuantity = New System.Data.DataColumn("PricePerQuantity", GetType(System.Double), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPricePerQuantity)
            Me.columnCREATEUSERID = New System.Data.DataColumn("CREATEUSERID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New System.Data.DataColumn("CREATEDTTM", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New System.Data.DataColumn("MODIFYUSERID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New System.Data.DataColumn("MODIFYDTTM", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.columnModificationFlag = New System.Data.DataColumn("ModificationFlag", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModificationFlag)
            Me.columnUpcDescription = New System.Data.DataColumn("UpcDescription", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpcDescription)
            Me.columnUnitOfMeasureCD = New System.Data.DataColumn("UnitOfMeasureCD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitOfMeasureCD)
            Me.Constraints.Add(New System.Data.UniqueConstraint("dsInventoryKey1", New System.Data.DataColumn() {Me.columnKeyIndex}, true))
            Me.columnKeyIndex.AllowDBNull = false
            Me.columnKeyIndex.Unique = true
            Me.columnLocationID.AllowDBNull = false
            Me.columnBatchID.AllowDBNull = false
            Me.columnTransactionTypeID.AllowDBNull = false
            Me.columnTransactionDate.AllowDBNull = false
            Me.columnQuantity.AllowDBNull = false
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCVBInventoryRow() As CVBInventoryRow
            Return CType(Me.NewRow,CVBInventoryRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CVBInventoryRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CVBInventoryRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CVBInventoryRowChanged(Me, New CVBInventoryRowChangeEvent(CType(e.Row,CVBInventoryRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CVBInventoryRowChanging(Me, New CVBInventoryRowChangeEvent(CType(e.Row,CVBInventoryRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CVBInventoryRowDeleted(Me, New CVBInventoryRowChangeEvent(CType(e.Row,CVBInventoryRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CVBInventoryRowDeleting(Me, New CVBInventoryRowChangeEvent(CType(e.Row,CVBInventoryRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCVBInventoryRow(ByVal row As CVBInventoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsInventory = New dsInventory()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "CVBInventoryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    <System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransactionTypesDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnTransactionTypeID As System.Data.DataColumn
        
        Private columnTransactionType As System.Data.DataColumn
        
        Private columnSortOrder As System.Data.DataColumn
        
        Private columnActive As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TransactionTypes"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionTypeIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnTransactionTypeID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionTypeColumn() As System.Data.DataColumn
            Get
                Return Me.columnTransactionType
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortOrderColumn() As System.Data.DataColumn
            Get
                Return Me.columnSortOrder
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TransactionTypesRow
            Get
                Return CType(Me.Rows(index),TransactionTypesRow)
            End Get
        End Property
        
        Public Event TransactionTypesRowChanging As TransactionTypesRowChangeEventHandler
        
        Public Event TransactionTypesRowChanged As TransactionTypesRowChangeEventHandler
        
        Public Event TransactionTypesRowDeleting As TransactionTypesRowChangeEventHandler
        
        Public Event TransactionTypesRowDeleted As TransactionTypesRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTransactionTypesRow(ByVal row As TransactionTypesRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTransactionTypesRow(ByVal TransactionTypeID As String, ByVal TransactionType As String, ByVal SortOrder As Integer, ByVal Active As String) As TransactionTypesRow
            Dim rowTransactionTypesRow As TransactionTypesRow = CType(Me.NewRow,TransactionTypesRow)
            Dim columnValuesArray() As Object = New Object() {TransactionTypeID, TransactionType, SortOrder, Active}
            rowTransactionTypesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTransactionTypesRow)
            Return rowTransactionTypesRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByTransactionTypeID(ByVal TransactionTypeID As String) As TransactionTypesRow
            Return CType(Me.Rows.Find(New Object() {TransactionTypeID}),TransactionTypesRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As TransactionTypesDataTable = CType(MyBase.Clone,TransactionTypesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New TransactionTypesDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTransactionTypeID = MyBase.Columns("TransactionTypeID")
            Me.columnTransactionType = MyBase.Columns("TransactionType")
            Me.columnSortOrder = MyBase.Columns("SortOrder")
            Me.columnActive = MyBase.Columns("Active")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTransactionTypeID = New System.Data.DataColumn("TransactionTypeID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionTypeID)
            Me.columnTransactionType = New System.Data.DataColumn("TransactionType", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionType)
            Me.columnSortOrder = New System.Data.DataColumn("SortOrder", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortOrder)
            Me.columnActive = New System.Data.DataColumn("Active", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.Constraints.Add(New System.Data.UniqueConstraint("dsInventoryKey2", New System.Data.DataColumn() {Me.columnTransactionTypeID}, true))
            Me.columnTransactionTypeID.AllowDBNull = false
            Me.columnTransactionTypeID.Unique = true
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTransactionTypesRow() As TransactionTypesRow
            Return CType(Me.NewRow,TransactionTypesRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New TransactionTypesRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(TransactionTypesRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TransactionTypesRowChanged(Me, New TransactionTypesRowChangeEvent(CType(e.Row,TransactionTypesRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TransactionTypesRowChanging(Me, New TransactionTypesRowChangeEvent(CType(e.Row,TransactionTypesRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TransactionTypesRowDeleted(Me, New TransactionTypesRowChangeEvent(CType(e.Row,TransactionTypesRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TransactionTypesRowDeleting(Me, New TransactionTypesRowChangeEvent(CType(e.Row,TransactionTypesRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTransactionTypesRow(ByVal row As TransactionTypesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsInventory = New dsInventory()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TransactionTypesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    <System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CVBUPCsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnUPCCD As System.Data.DataColumn
        
        Private columnSTATECD As System.Data.DataColumn
        
        Private columnUPCDESCRIPTION As System.Data.DataColumn
        
        Private columnUNITOFMEASURECD As System.Data.DataColumn
        
        Private columnALLOWABLE As System.Data.DataColumn
        
        Private columnSTARTDATE As System.Data.DataColumn
        
        Private columnENDDATE As System.Data.DataColumn
        
        Private columnPLUIND As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CVBUPCs"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UPCCDColumn() As System.Data.DataColumn
            Get
                Return Me.columnUPCCD
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STATECDColumn() As System.Data.DataColumn
            Get
                Return Me.columnSTATECD
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UPCDESCRIPTIONColumn() As System.Data.DataColumn
            Get
                Return Me.columnUPCDESCRIPTION
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UNITOFMEASURECDColumn() As System.Data.DataColumn
            Get
                Return Me.columnUNITOFMEASURECD
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ALLOWABLEColumn() As System.Data.DataColumn
            Get
                Return Me.columnALLOWABLE
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STARTDATEColumn() As System.Data.DataColumn
            Get
                Return Me.columnSTARTDATE
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ENDDATEColumn() As System.Data.DataColumn
            Get
                Return Me.columnENDDATE
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLUINDColumn() As System.Data.DataColumn
            Get
                Return Me.columnPLUIND
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CVBUPCsRow
            Get
                Return CType(Me.Rows(index),CVBUPCsRow)
            End Get
        End Property
        
        Public Event CVBUPCsRowChanging As CVBUPCsRowChangeEventHandler
        
        Public Event CVBUPCsRowChanged As CVBUPCsRowChangeEventHandler
        
        Public Event CVBUPCsRowDeleting As CVBUPCsRowChangeEventHandler
        
        Public Event CVBUPCsRowDeleted As CVBUPCsRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCVBUPCsRow(ByVal row As CVBUPCsRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCVBUPCsRow(ByVal UPCCD As String, ByVal STATECD As String, ByVal UPCDESCRIPTION As String, ByVal UNITOFMEASURECD As String, ByVal ALLOWABLE As String, ByVal STARTDATE As Date, ByVal ENDDATE As Date, ByVal PLUIND As String) As CVBUPCsRow
            Dim rowCVBUPCsRow As CVBUPCsRow = CType(Me.NewRow,CVBUPCsRow)
            Dim columnValuesArray() As Object = New Object() {UPCCD, STATECD, UPCDESCRIPTION, UNITOFMEASURECD, ALLOWABLE, STARTDATE, ENDDATE, PLUIND}
            rowCVBUPCsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCVBUPCsRow)
            Return rowCVBUPCsRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByUPCCD(ByVal UPCCD As String) As CVBUPCsRow
            Return CType(Me.Rows.Find(New Object() {UPCCD}),CVBUPCsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As CVBUPCsDataTable = CType(MyBase.Clone,CVBUPCsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New CVBUPCsDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUPCCD = MyBase.Columns("UPCCD")
            Me.columnSTATECD = MyBase.Columns("STATECD")
            Me.columnUPCDESCRIPTION = MyBase.Columns("UPCDESCRIPTION")
            Me.columnUNITOFMEASURECD = MyBase.Columns("UNITOFMEASURECD")
            Me.columnALLOWABLE = MyBase.Columns("ALLOWABLE")
            Me.columnSTARTDATE = MyBase.Columns("STARTDATE")
            Me.columnENDDATE = MyBase.Columns("ENDDATE")
            Me.columnPLUIND = MyBase.Columns("PLUIND")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnUPCCD = New System.Data.DataColumn("UPCCD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCCD)
            Me.columnSTATECD = New System.Data.DataColumn("STATECD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATECD)
            Me.columnUPCDESCRIPTION = New System.Data.DataColumn("UPCDESCRIPTION", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCDESCRIPTION)
            Me.columnUNITOFMEASURECD = New System.Data.DataColumn("UNITOFMEASURECD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNITOFMEASURECD)
            Me.columnALLOWABLE = New System.Data.DataColumn("ALLOWABLE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALLOWABLE)
            Me.columnSTARTDATE = New System.Data.DataColumn("STARTDATE", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTARTDATE)
            Me.columnENDDATE = New System.Data.DataColumn("ENDDATE", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnENDDATE)
            Me.columnPLUIND = New System.Data.DataColumn("PLUIND", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUIND)
            Me.Constraints.Add(New System.Data.UniqueConstraint("dsInventoryKey3", New System.Data.DataColumn() {Me.columnUPCCD}, true))
            Me.columnUPCCD.AllowDBNull = false
            Me.columnUPCCD.Unique = true
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCVBUPCsRow() As CVBUPCsRow
            Return CType(Me.NewRow,CVBUPCsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New CVBUPCsRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CVBUPCsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CVBUPCsRowChanged(Me, New CVBUPCsRowChangeEvent(CType(e.Row,CVBUPCsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CVBUPCsRowChanging(Me, New CVBUPCsRowChangeEvent(CType(e.Row,CVBUPCsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CVBUPCsRowDeleted(Me, New CVBUPCsRowChangeEvent(CType(e.Row,CVBUPCsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CVBUPCsRowDeleting(Me, New CVBUPCsRowChangeEvent(CType(e.Row,CVBUPCsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCVBUPCsRow(ByVal row As CVBUPCsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsInventory = New dsInventory()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "CVBUPCsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    <System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class AllowableUPCsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnUPCDESCRIPTION As System.Data.DataColumn
        
        Private columnUPCCD As System.Data.DataColumn
        
        Private columnALLOWABLE As System.Data.DataColumn
        
        Private columnPLUIND As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AllowableUPCs"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UPCDESCRIPTIONColumn() As System.Data.DataColumn
            Get
                Return Me.columnUPCDESCRIPTION
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UPCCDColumn() As System.Data.DataColumn
            Get
                Return Me.columnUPCCD
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ALLOWABLEColumn() As System.Data.DataColumn
            Get
                Return Me.columnALLOWABLE
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PLUINDColumn() As System.Data.DataColumn
            Get
                Return Me.columnPLUIND
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AllowableUPCsRow
            Get
                Return CType(Me.Rows(index),AllowableUPCsRow)
            End Get
        End Property
        
        Public Event AllowableUPCsRowChanging As AllowableUPCsRowChangeEventHandler
        
        Public Event AllowableUPCsRowChanged As AllowableUPCsRowChangeEventHandler
        
        Public Event AllowableUPCsRowDeleting As AllowableUPCsRowChangeEventHandler
        
        Public Event AllowableUPCsRowDeleted As AllowableUPCsRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAllowableUPCsRow(ByVal row As AllowableUPCsRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAllowableUPCsRow(ByVal UPCDESCRIPTION As String, ByVal UPCCD As String, ByVal ALLOWABLE As String, ByVal PLUIND As String) As AllowableUPCsRow
            Dim rowAllowableUPCsRow As AllowableUPCsRow = CType(Me.NewRow,AllowableUPCsRow)
            Dim columnValuesArray() As Object = New Object() {UPCDESCRIPTION, UPCCD, ALLOWABLE, PLUIND}
            rowAllowableUPCsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAllowableUPCsRow)
            Return rowAllowableUPCsRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByUPCCD(ByVal UPCCD As String) As AllowableUPCsRow
            Return CType(Me.Rows.Find(New Object() {UPCCD}),AllowableUPCsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As AllowableUPCsDataTable = CType(MyBase.Clone,AllowableUPCsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New AllowableUPCsDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUPCDESCRIPTION = MyBase.Columns("UPCDESCRIPTION")
            Me.columnUPCCD = MyBase.Columns("UPCCD")
            Me.columnALLOWABLE = MyBase.Columns("ALLOWABLE")
            Me.columnPLUIND = MyBase.Columns("PLUIND")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnUPCDESCRIPTION = New System.Data.DataColumn("UPCDESCRIPTION", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCDESCRIPTION)
            Me.columnUPCCD = New System.Data.DataColumn("UPCCD", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCCD)
            Me.columnALLOWABLE = New System.Data.DataColumn("ALLOWABLE", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALLOWABLE)
            Me.columnPLUIND = New System.Data.DataColumn("PLUIND", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUIND)
            Me.Constraints.Add(New System.Data.UniqueConstraint("dsInventoryKey3", New System.Data.DataColumn() {Me.columnUPCCD}, true))
            Me.columnUPCCD.AllowDBNull = false
            Me.columnUPCCD.Unique = true
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAllowableUPCsRow() As AllowableUPCsRow
            Return CType(Me.NewRow,AllowableUPCsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New AllowableUPCsRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(AllowableUPCsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AllowableUPCsRowChanged(Me, New AllowableUPCsRowChangeEvent(CType(e.Row,AllowableUPCsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AllowableUPCsRowChanging(Me, New AllowableUPCsRowChangeEvent(CType(e.Row,AllowableUPCsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AllowableUPCsRowDeleted(Me, New AllowableUPCsRowChangeEvent(CType(e.Row,AllowableUPCsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AllowableUPCsRowDeleting(Me, New AllowableUPCsRowChangeEvent(CType(e.Row,AllowableUPCsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAllowableUPCsRow(ByVal row As AllowableUPCsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsInventory = New dsInventory()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "AllowableUPCsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CVBInventoryRow
        Inherits System.Data.DataRow
        
        Private tableCVBInventory As CVBInventoryDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCVBInventory = CType(Me.Table,CVBInventoryDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KeyIndex() As Long
            Get
                Return CType(Me(Me.tableCVBInventory.KeyIndexColumn),Long)
            End Get
            Set
                Me(Me.tableCVBInventory.KeyIndexColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocationID() As Long
            Get
                Return CType(Me(Me.tableCVBInventory.LocationIDColumn),Long)
            End Get
            Set
                Me(Me.tableCVBInventory.LocationIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BatchID() As Long
            Get
                Return CType(Me(Me.tableCVBInventory.BatchIDColumn),Long)
            End Get
            Set
                Me(Me.tableCVBInventory.BatchIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionTypeID() As String
            Get
                Return CType(Me(Me.tableCVBInventory.TransactionTypeIDColumn),String)
            End Get
            Set
                Me(Me.tableCVBInventory.TransactionTypeIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionType() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBInventory.TransactionTypeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'TransactionType' in table 'CVBInventory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBInventory.TransactionTypeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionDate() As Date
            Get
                Return CType(Me(Me.tableCVBInventory.TransactionDateColumn),Date)
            End Get
            Set
                Me(Me.tableCVBInventory.TransactionDateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPCCd() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBInventory.UPCCdColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'UPCCd' in table 'CVBInventory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBInventory.UPCCdColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantity() As Double
            Get
                Return CType(Me(Me.tableCVBInventory.QuantityColumn),Double)
            End Get
            Set
                Me(Me.tableCVBInventory.QuantityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsEmpty() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBInventory.IsEmptyColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'IsEmpty' in table 'CVBInventory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBInventory.IsEmptyColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Price() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCVBInventory.PriceColumn),Double)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Price' in table 'CVBInventory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBInventory.PriceColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PricePerQuantity() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCVBInventory.PricePerQuantityColumn),Double)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'PricePerQuantity' in table 'CVBInventory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBInventory.PricePerQuantityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBInventory.CREATEUSERIDColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'CVBInventory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBInventory.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCVBInventory.CREATEDTTMColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'CVBInventory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBInventory.CREATEDTTMColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBInventory.MODIFYUSERIDColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'CVBInventory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBInventory.MODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCVBInventory.MODIFYDTTMColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'CVBInventory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBInventory.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModificationFlag() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBInventory.ModificationFlagColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ModificationFlag' in table 'CVBInventory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBInventory.ModificationFlagColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpcDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBInventory.UpcDescriptionColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'UpcDescription' in table 'CVBInventory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBInventory.UpcDescriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitOfMeasureCD() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBInventory.UnitOfMeasureCDColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'UnitOfMeasureCD' in table 'CVBInventory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBInventory.UnitOfMeasureCDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionTypeNull() As Boolean
            Return Me.IsNull(Me.tableCVBInventory.TransactionTypeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionTypeNull()
            Me(Me.tableCVBInventory.TransactionTypeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUPCCdNull() As Boolean
            Return Me.IsNull(Me.tableCVBInventory.UPCCdColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUPCCdNull()
            Me(Me.tableCVBInventory.UPCCdColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsEmptyNull() As Boolean
            Return Me.IsNull(Me.tableCVBInventory.IsEmptyColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsEmptyNull()
            Me(Me.tableCVBInventory.IsEmptyColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPriceNull() As Boolean
            Return Me.IsNull(Me.tableCVBInventory.PriceColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPriceNull()
            Me(Me.tableCVBInventory.PriceColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPricePerQuantityNull() As Boolean
            Return Me.IsNull(Me.tableCVBInventory.PricePerQuantityColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPricePerQuantityNull()
            Me(Me.tableCVBInventory.PricePerQuantityColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableCVBInventory.CREATEUSERIDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tableCVBInventory.CREATEUSERIDColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tableCVBInventory.CREATEDTTMColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tableCVBInventory.CREATEDTTMColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableCVBInventory.MODIFYUSERIDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tableCVBInventory.MODIFYUSERIDColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tableCVBInventory.MODIFYDTTMColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tableCVBInventory.MODIFYDTTMColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModificationFlagNull() As Boolean
            Return Me.IsNull(Me.tableCVBInventory.ModificationFlagColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModificationFlagNull()
            Me(Me.tableCVBInventory.ModificationFlagColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpcDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableCVBInventory.UpcDescriptionColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpcDescriptionNull()
            Me(Me.tableCVBInventory.UpcDescriptionColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnitOfMeasureCDNull() As Boolean
            Return Me.IsNull(Me.tableCVBInventory.UnitOfMeasureCDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnitOfMeasureCDNull()
            Me(Me.tableCVBInventory.UnitOfMeasureCDColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransactionTypesRow
        Inherits System.Data.DataRow
        
        Private tableTransactionTypes As TransactionTypesDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTransactionTypes = CType(Me.Table,TransactionTypesDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionTypeID() As String
            Get
                Return CType(Me(Me.tableTransactionTypes.TransactionTypeIDColumn),String)
            End Get
            Set
                Me(Me.tableTransactionTypes.TransactionTypeIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionType() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionTypes.TransactionTypeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'TransactionType' in table 'TransactionTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionTypes.TransactionTypeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SortOrder() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTransactionTypes.SortOrderColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'SortOrder' in table 'TransactionTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionTypes.SortOrderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionTypes.ActiveColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Active' in table 'TransactionTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionTypes.ActiveColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionTypeNull() As Boolean
            Return Me.IsNull(Me.tableTransactionTypes.TransactionTypeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionTypeNull()
            Me(Me.tableTransactionTypes.TransactionTypeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSortOrderNull() As Boolean
            Return Me.IsNull(Me.tableTransactionTypes.SortOrderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSortOrderNull()
            Me(Me.tableTransactionTypes.SortOrderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActiveNull() As Boolean
            Return Me.IsNull(Me.tableTransactionTypes.ActiveColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActiveNull()
            Me(Me.tableTransactionTypes.ActiveColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CVBUPCsRow
        Inherits System.Data.DataRow
        
        Private tableCVBUPCs As CVBUPCsDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCVBUPCs = CType(Me.Table,CVBUPCsDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPCCD() As String
            Get
                Return CType(Me(Me.tableCVBUPCs.UPCCDColumn),String)
            End Get
            Set
                Me(Me.tableCVBUPCs.UPCCDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATECD() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBUPCs.STATECDColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'STATECD' in table 'CVBUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBUPCs.STATECDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPCDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBUPCs.UPCDESCRIPTIONColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'UPCDESCRIPTION' in table 'CVBUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBUPCs.UPCDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UNITOFMEASURECD() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBUPCs.UNITOFMEASURECDColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'UNITOFMEASURECD' in table 'CVBUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBUPCs.UNITOFMEASURECDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ALLOWABLE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBUPCs.ALLOWABLEColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ALLOWABLE' in table 'CVBUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBUPCs.ALLOWABLEColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STARTDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCVBUPCs.STARTDATEColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'STARTDATE' in table 'CVBUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBUPCs.STARTDATEColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ENDDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCVBUPCs.ENDDATEColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ENDDATE' in table 'CVBUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBUPCs.ENDDATEColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PLUIND() As String
            Get
                Try 
                    Return CType(Me(Me.tableCVBUPCs.PLUINDColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'PLUIND' in table 'CVBUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCVBUPCs.PLUINDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTATECDNull() As Boolean
            Return Me.IsNull(Me.tableCVBUPCs.STATECDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTATECDNull()
            Me(Me.tableCVBUPCs.STATECDColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUPCDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableCVBUPCs.UPCDESCRIPTIONColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUPCDESCRIPTIONNull()
            Me(Me.tableCVBUPCs.UPCDESCRIPTIONColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUNITOFMEASURECDNull() As Boolean
            Return Me.IsNull(Me.tableCVBUPCs.UNITOFMEASURECDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUNITOFMEASURECDNull()
            Me(Me.tableCVBUPCs.UNITOFMEASURECDColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsALLOWABLENull() As Boolean
            Return Me.IsNull(Me.tableCVBUPCs.ALLOWABLEColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetALLOWABLENull()
            Me(Me.tableCVBUPCs.ALLOWABLEColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTARTDATENull() As Boolean
            Return Me.IsNull(Me.tableCVBUPCs.STARTDATEColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTARTDATENull()
            Me(Me.tableCVBUPCs.STARTDATEColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsENDDATENull() As Boolean
            Return Me.IsNull(Me.tableCVBUPCs.ENDDATEColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetENDDATENull()
            Me(Me.tableCVBUPCs.ENDDATEColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLUINDNull() As Boolean
            Return Me.IsNull(Me.tableCVBUPCs.PLUINDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLUINDNull()
            Me(Me.tableCVBUPCs.PLUINDColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class AllowableUPCsRow
        Inherits System.Data.DataRow
        
        Private tableAllowableUPCs As AllowableUPCsDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAllowableUPCs = CType(Me.Table,AllowableUPCsDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPCDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllowableUPCs.UPCDESCRIPTIONColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'UPCDESCRIPTION' in table 'AllowableUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllowableUPCs.UPCDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPCCD() As String
            Get
                Return CType(Me(Me.tableAllowableUPCs.UPCCDColumn),String)
            End Get
            Set
                Me(Me.tableAllowableUPCs.UPCCDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ALLOWABLE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllowableUPCs.ALLOWABLEColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ALLOWABLE' in table 'AllowableUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllowableUPCs.ALLOWABLEColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PLUIND() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllowableUPCs.PLUINDColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'PLUIND' in table 'AllowableUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllowableUPCs.PLUINDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUPCDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableAllowableUPCs.UPCDESCRIPTIONColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUPCDESCRIPTIONNull()
            Me(Me.tableAllowableUPCs.UPCDESCRIPTIONColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsALLOWABLENull() As Boolean
            Return Me.IsNull(Me.tableAllowableUPCs.ALLOWABLEColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetALLOWABLENull()
            Me(Me.tableAllowableUPCs.ALLOWABLEColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPLUINDNull() As Boolean
            Return Me.IsNull(Me.tableAllowableUPCs.PLUINDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPLUINDNull()
            Me(Me.tableAllowableUPCs.PLUINDColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CVBInventoryRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As CVBInventoryRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CVBInventoryRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CVBInventoryRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TransactionTypesRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As TransactionTypesRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TransactionTypesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TransactionTypesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CVBUPCsRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As CVBUPCsRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CVBUPCsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CVBUPCsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AllowableUPCsRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As AllowableUPCsRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AllowableUPCsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AllowableUPCsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
