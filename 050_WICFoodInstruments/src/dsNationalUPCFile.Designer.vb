'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsNationalUPCFile"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsNationalUPCFile
    Inherits Global.System.Data.DataSet
    
    Private tableUPCFile As UPCFileDataTable
    
    Private tableResults As ResultsDataTable
    
    Private tableUPCFileExport As UPCFileExportDataTable
    
    Private tableBroadBandCategories As BroadBandCategoriesDataTable
    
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
            If (Not (ds.Tables("UPCFile")) Is Nothing) Then
                MyBase.Tables.Add(New UPCFileDataTable(ds.Tables("UPCFile")))
            End If
            If (Not (ds.Tables("Results")) Is Nothing) Then
                MyBase.Tables.Add(New ResultsDataTable(ds.Tables("Results")))
            End If
            If (Not (ds.Tables("UPCFileExport")) Is Nothing) Then
                MyBase.Tables.Add(New UPCFileExportDataTable(ds.Tables("UPCFileExport")))
            End If
            If (Not (ds.Tables("BroadBandCategories")) Is Nothing) Then
                MyBase.Tables.Add(New BroadBandCategoriesDataTable(ds.Tables("BroadBandCategories")))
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
    Public ReadOnly Property UPCFile() As UPCFileDataTable
        Get
            Return Me.tableUPCFile
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Results() As ResultsDataTable
        Get
            Return Me.tableResults
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UPCFileExport() As UPCFileExportDataTable
        Get
            Return Me.tableUPCFileExport
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BroadBandCategories() As BroadBandCategoriesDataTable
        Get
            Return Me.tableBroadBandCategories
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
        Dim cln As dsNationalUPCFile = CType(MyBase.Clone,dsNationalUPCFile)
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
            If (Not (ds.Tables("UPCFile")) Is Nothing) Then
                MyBase.Tables.Add(New UPCFileDataTable(ds.Tables("UPCFile")))
            End If
            If (Not (ds.Tables("Results")) Is Nothing) Then
                MyBase.Tables.Add(New ResultsDataTable(ds.Tables("Results")))
            End If
            If (Not (ds.Tables("UPCFileExport")) Is Nothing) Then
                MyBase.Tables.Add(New UPCFileExportDataTable(ds.Tables("UPCFileExport")))
            End If
            If (Not (ds.Tables("BroadBandCategories")) Is Nothing) Then
                MyBase.Tables.Add(New BroadBandCategoriesDataTable(ds.Tables("BroadBandCategories")))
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
        Me.tableUPCFile = CType(MyBase.Tables("UPCFile"),UPCFileDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUPCFile) Is Nothing) Then
                Me.tableUPCFile.InitVars
            End If
        End If
        Me.tableResults = CType(MyBase.Tables("Results"),ResultsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResults) Is Nothing) Then
                Me.tableResults.InitVars
            End If
        End If
        Me.tableUPCFileExport = CType(MyBase.Tables("UPCFileExport"),UPCFileExportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUPCFileExport) Is Nothing) Then
                Me.tableUPCFileExport.InitVars
            End If
        End If
        Me.tableBroadBandCategories = CType(MyBase.Tables("BroadBandCategories"),BroadBandCategoriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBroadBandCategories) Is Nothing) Then
                Me.tableBroadBandCategories.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsNationalUPCFile"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsNationalUPCFile.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUPCFile = New UPCFileDataTable()
        MyBase.Tables.Add(Me.tableUPCFile)
        Me.tableResults = New ResultsDataTable()
        MyBase.Tables.Add(Me.tableResults)
        Me.tableUPCFileExport = New UPCFileExportDataTable()
        MyBase.Tables.Add(Me.tableUPCFileExport)
        Me.tableBroadBandCategories = New BroadBandCategoriesDataTable()
        MyBase.Tables.Add(Me.tableBroadBandCategories)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUPCFile() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeResults() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUPCFileExport() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBroadBandCategories() As Boolean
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
        Dim ds As dsNationalUPCFile = New dsNationalUPCFile()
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
    
    Public Delegate Sub UPCFileRowChangeEventHandler(ByVal sender As Object, ByVal e As UPCFileRowChangeEvent)
    
    Public Delegate Sub ResultsRowChangeEventHandler(ByVal sender As Object, ByVal e As ResultsRowChangeEvent)
    
    Public Delegate Sub UPCFileExportRowChangeEventHandler(ByVal sender As Object, ByVal e As UPCFileExportRowChangeEvent)
    
    Public Delegate Sub BroadBandCategoriesRowChangeEventHandler(ByVal sender As Object, ByVal e As BroadBandCategoriesRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class UPCFileDataTable
        Inherits Global.System.Data.TypedTableBase(Of UPCFileRow)
        
        Private columnRecordIdentificationCode As Global.System.Data.DataColumn
        
        Private columnRecordSequenceNumber As Global.System.Data.DataColumn
        
        Private columnMessageTypeIdentifier As Global.System.Data.DataColumn
        
        Private columnUPC_PLU As Global.System.Data.DataColumn
        
        Private columnItemDescription As Global.System.Data.DataColumn
        
        Private columnCategoryCode As Global.System.Data.DataColumn
        
        Private columnCategoryDescription As Global.System.Data.DataColumn
        
        Private columnSubcategoryCode As Global.System.Data.DataColumn
        
        Private columnSubcategoryDescription As Global.System.Data.DataColumn
        
        Private columnUnitOfMeasure As Global.System.Data.DataColumn
        
        Private columnPackageSize As Global.System.Data.DataColumn
        
        Private columnBenefitQuantity As Global.System.Data.DataColumn
        
        Private columnBenefitUnit As Global.System.Data.DataColumn
        
        Private columnItemPrice As Global.System.Data.DataColumn
        
        Private columnPriceType As Global.System.Data.DataColumn
        
        Private columnCardAcceptorIdentificationCode As Global.System.Data.DataColumn
        
        Private columnEffectiveDate As Global.System.Data.DataColumn
        
        Private columnEndDate As Global.System.Data.DataColumn
        
        Private columnPurchaseIndicator As Global.System.Data.DataColumn
        
        Private columnIsPLU As Global.System.Data.DataColumn
        
        Private columnUPCPluDataLength As Global.System.Data.DataColumn
        
        Private columnRebateItem As Global.System.Data.DataColumn
        
        Private columnShortProductDescription As Global.System.Data.DataColumn
        
        Private columnAPLType As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "UPCFile"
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
        Public ReadOnly Property RecordIdentificationCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecordIdentificationCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecordSequenceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecordSequenceNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MessageTypeIdentifierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMessageTypeIdentifier
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UPC_PLUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPC_PLU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubcategoryCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubcategoryCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubcategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubcategoryDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UnitOfMeasureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitOfMeasure
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PackageSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPackageSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BenefitQuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BenefitUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitUnit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PriceTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPriceType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CardAcceptorIdentificationCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCardAcceptorIdentificationCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EffectiveDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEffectiveDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PurchaseIndicatorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseIndicator
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsPLUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsPLU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UPCPluDataLengthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPCPluDataLength
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RebateItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRebateItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShortProductDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShortProductDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property APLTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPLType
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As UPCFileRow
            Get
                Return CType(Me.Rows(index),UPCFileRow)
            End Get
        End Property
        
        Public Event UPCFileRowChanging As UPCFileRowChangeEventHandler
        
        Public Event UPCFileRowChanged As UPCFileRowChangeEventHandler
        
        Public Event UPCFileRowDeleting As UPCFileRowChangeEventHandler
        
        Public Event UPCFileRowDeleted As UPCFileRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUPCFileRow(ByVal row As UPCFileRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUPCFileRow(ByVal RecordIdentificationCode As String, ByVal RecordSequenceNumber As String, ByVal MessageTypeIdentifier As Long, ByVal UPC_PLU As Long, ByVal ItemDescription As String, ByVal CategoryCode As String, ByVal CategoryDescription As String, ByVal SubcategoryCode As String, ByVal SubcategoryDescription As String, ByVal UnitOfMeasure As String, ByVal PackageSize As Double, ByVal BenefitQuantity As Double, ByVal BenefitUnit As String, ByVal ItemPrice As Double, ByVal PriceType As String, ByVal CardAcceptorIdentificationCode As String, ByVal EffectiveDate As Date, ByVal EndDate As Date, ByVal PurchaseIndicator As Long, ByVal IsPLU As String, ByVal UPCPluDataLength As String, ByVal RebateItem As String, ByVal ShortProductDescription As String, ByVal APLType As String) As UPCFileRow
            Dim rowUPCFileRow As UPCFileRow = CType(Me.NewRow,UPCFileRow)
            Dim columnValuesArray() As Object = New Object() {RecordIdentificationCode, RecordSequenceNumber, MessageTypeIdentifier, UPC_PLU, ItemDescription, CategoryCode, CategoryDescription, SubcategoryCode, SubcategoryDescription, UnitOfMeasure, PackageSize, BenefitQuantity, BenefitUnit, ItemPrice, PriceType, CardAcceptorIdentificationCode, EffectiveDate, EndDate, PurchaseIndicator, IsPLU, UPCPluDataLength, RebateItem, ShortProductDescription, APLType}
            rowUPCFileRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUPCFileRow)
            Return rowUPCFileRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As UPCFileDataTable = CType(MyBase.Clone,UPCFileDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UPCFileDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnRecordIdentificationCode = MyBase.Columns("RecordIdentificationCode")
            Me.columnRecordSequenceNumber = MyBase.Columns("RecordSequenceNumber")
            Me.columnMessageTypeIdentifier = MyBase.Columns("MessageTypeIdentifier")
            Me.columnUPC_PLU = MyBase.Columns("UPC_PLU")
            Me.columnItemDescription = MyBase.Columns("ItemDescription")
            Me.columnCategoryCode = MyBase.Columns("CategoryCode")
            Me.columnCategoryDescription = MyBase.Columns("CategoryDescription")
            Me.columnSubcategoryCode = MyBase.Columns("SubcategoryCode")
            Me.columnSubcategoryDescription = MyBase.Columns("SubcategoryDescription")
            Me.columnUnitOfMeasure = MyBase.Columns("UnitOfMeasure")
            Me.columnPackageSize = MyBase.Columns("PackageSize")
            Me.columnBenefitQuantity = MyBase.Columns("BenefitQuantity")
            Me.columnBenefitUnit = MyBase.Columns("BenefitUnit")
            Me.columnItemPrice = MyBase.Columns("ItemPrice")
            Me.columnPriceType = MyBase.Columns("PriceType")
            Me.columnCardAcceptorIdentificationCode = MyBase.Columns("CardAcceptorIdentificationCode")
            Me.columnEffectiveDate = MyBase.Columns("EffectiveDate")
            Me.columnEndDate = MyBase.Columns("EndDate")
            Me.columnPurchaseIndicator = MyBase.Columns("PurchaseIndicator")
            Me.columnIsPLU = MyBase.Columns("IsPLU")
            Me.columnUPCPluDataLength = MyBase.Columns("UPCPluDataLength")
            Me.columnRebateItem = MyBase.Columns("RebateItem")
            Me.columnShortProductDescription = MyBase.Columns("ShortProductDescription")
            Me.columnAPLType = MyBase.Columns("APLType")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnRecordIdentificationCode = New Global.System.Data.DataColumn("RecordIdentificationCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecordIdentificationCode)
            Me.columnRecordSequenceNumber = New Global.System.Data.DataColumn("RecordSequenceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecordSequenceNumber)
            Me.columnMessageTypeIdentifier = New Global.System.Data.DataColumn("MessageTypeIdentifier", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMessageTypeIdentifier)
            Me.columnUPC_PLU = New Global.System.Data.DataColumn("UPC_PLU", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPC_PLU)
            Me.columnItemDescription = New Global.System.Data.DataColumn("ItemDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDescription)
            Me.columnCategoryCode = New Global.System.Data.DataColumn("CategoryCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryCode)
            Me.columnCategoryDescription = New Global.System.Data.DataColumn("CategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryDescription)
            Me.columnSubcategoryCode = New Global.System.Data.DataColumn("SubcategoryCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubcategoryCode)
            Me.columnSubcategoryDescription = New Global.System.Data.DataColumn("SubcategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubcategoryDescription)
            Me.columnUnitOfMeasure = New Global.System.Data.DataColumn("UnitOfMeasure", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitOfMeasure)
            Me.columnPackageSize = New Global.System.Data.DataColumn("PackageSize", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPackageSize)
            Me.columnBenefitQuantity = New Global.System.Data.DataColumn("BenefitQuantity", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefitQuantity)
            Me.columnBenefitUnit = New Global.System.Data.DataColumn("BenefitUnit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefitUnit)
            Me.columnItemPrice = New Global.System.Data.DataColumn("ItemPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice)
            Me.columnPriceType = New Global.System.Data.DataColumn("PriceType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriceType)
            Me.columnCardAcceptorIdentificationCode = New Global.System.Data.DataColumn("CardAcceptorIdentificationCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCardAcceptorIdentificationCode)
            Me.columnEffectiveDate = New Global.System.Data.DataColumn("EffectiveDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEffectiveDate)
            Me.columnEndDate = New Global.System.Data.DataColumn("EndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndDate)
            Me.columnPurchaseIndicator = New Global.System.Data.DataColumn("PurchaseIndicator", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseIndicator)
            Me.columnIsPLU = New Global.System.Data.DataColumn("IsPLU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsPLU)
            Me.columnUPCPluDataLength = New Global.System.Data.DataColumn("UPCPluDataLength", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCPluDataLength)
            Me.columnRebateItem = New Global.System.Data.DataColumn("RebateItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRebateItem)
            Me.columnShortProductDescription = New Global.System.Data.DataColumn("ShortProductDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShortProductDescription)
            Me.columnAPLType = New Global.System.Data.DataColumn("APLType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPLType)
            Me.columnIsPLU.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUPCFileRow() As UPCFileRow
            Return CType(Me.NewRow,UPCFileRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UPCFileRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(UPCFileRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.UPCFileRowChangedEvent) Is Nothing) Then
                RaiseEvent UPCFileRowChanged(Me, New UPCFileRowChangeEvent(CType(e.Row,UPCFileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.UPCFileRowChangingEvent) Is Nothing) Then
                RaiseEvent UPCFileRowChanging(Me, New UPCFileRowChangeEvent(CType(e.Row,UPCFileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.UPCFileRowDeletedEvent) Is Nothing) Then
                RaiseEvent UPCFileRowDeleted(Me, New UPCFileRowChangeEvent(CType(e.Row,UPCFileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.UPCFileRowDeletingEvent) Is Nothing) Then
                RaiseEvent UPCFileRowDeleting(Me, New UPCFileRowChangeEvent(CType(e.Row,UPCFileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUPCFileRow(ByVal row As UPCFileRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsNationalUPCFile = New dsNationalUPCFile()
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
            attribute2.FixedValue = "UPCFileDataTable"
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
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ResultsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ResultsRow)
        
        Private columnNewUPCs As Global.System.Data.DataColumn
        
        Private columnUpdatedUPCs As Global.System.Data.DataColumn
        
        Private columnNewSubcat As Global.System.Data.DataColumn
        
        Private columnUpdatedSubcat As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Results"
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
        Public ReadOnly Property NewUPCsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNewUPCs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpdatedUPCsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpdatedUPCs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NewSubcatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNewSubcat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpdatedSubcatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpdatedSubcat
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ResultsRow
            Get
                Return CType(Me.Rows(index),ResultsRow)
            End Get
        End Property
        
        Public Event ResultsRowChanging As ResultsRowChangeEventHandler
        
        Public Event ResultsRowChanged As ResultsRowChangeEventHandler
        
        Public Event ResultsRowDeleting As ResultsRowChangeEventHandler
        
        Public Event ResultsRowDeleted As ResultsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddResultsRow(ByVal row As ResultsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddResultsRow(ByVal NewUPCs As Long, ByVal UpdatedUPCs As Long, ByVal NewSubcat As Long, ByVal UpdatedSubcat As Long) As ResultsRow
            Dim rowResultsRow As ResultsRow = CType(Me.NewRow,ResultsRow)
            Dim columnValuesArray() As Object = New Object() {NewUPCs, UpdatedUPCs, NewSubcat, UpdatedSubcat}
            rowResultsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowResultsRow)
            Return rowResultsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ResultsDataTable = CType(MyBase.Clone,ResultsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ResultsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnNewUPCs = MyBase.Columns("NewUPCs")
            Me.columnUpdatedUPCs = MyBase.Columns("UpdatedUPCs")
            Me.columnNewSubcat = MyBase.Columns("NewSubcat")
            Me.columnUpdatedSubcat = MyBase.Columns("UpdatedSubcat")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnNewUPCs = New Global.System.Data.DataColumn("NewUPCs", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewUPCs)
            Me.columnUpdatedUPCs = New Global.System.Data.DataColumn("UpdatedUPCs", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedUPCs)
            Me.columnNewSubcat = New Global.System.Data.DataColumn("NewSubcat", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewSubcat)
            Me.columnUpdatedSubcat = New Global.System.Data.DataColumn("UpdatedSubcat", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedSubcat)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewResultsRow() As ResultsRow
            Return CType(Me.NewRow,ResultsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ResultsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ResultsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ResultsRowChangedEvent) Is Nothing) Then
                RaiseEvent ResultsRowChanged(Me, New ResultsRowChangeEvent(CType(e.Row,ResultsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ResultsRowChangingEvent) Is Nothing) Then
                RaiseEvent ResultsRowChanging(Me, New ResultsRowChangeEvent(CType(e.Row,ResultsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ResultsRowDeletedEvent) Is Nothing) Then
                RaiseEvent ResultsRowDeleted(Me, New ResultsRowChangeEvent(CType(e.Row,ResultsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ResultsRowDeletingEvent) Is Nothing) Then
                RaiseEvent ResultsRowDeleting(Me, New ResultsRowChangeEvent(CType(e.Row,ResultsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveResultsRow(ByVal row As ResultsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsNationalUPCFile = New dsNationalUPCFile()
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
            attribute2.FixedValue = "ResultsDataTable"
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
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class UPCFileExportDataTable
        Inherits Global.System.Data.TypedTableBase(Of UPCFileExportRow)
        
        Private columnRecordIdentificationCode As Global.System.Data.DataColumn
        
        Private columnRecordSequenceNumber As Global.System.Data.DataColumn
        
        Private columnMessageTypeIdentifier As Global.System.Data.DataColumn
        
        Private columnUPC_PLU As Global.System.Data.DataColumn
        
        Private columnItemDescription As Global.System.Data.DataColumn
        
        Private columnCategoryCode As Global.System.Data.DataColumn
        
        Private columnCategoryDescription As Global.System.Data.DataColumn
        
        Private columnSubcategoryCode As Global.System.Data.DataColumn
        
        Private columnSubcategoryDescription As Global.System.Data.DataColumn
        
        Private columnUnitOfMeasure As Global.System.Data.DataColumn
        
        Private columnPackageSize As Global.System.Data.DataColumn
        
        Private columnBenefitQuantity As Global.System.Data.DataColumn
        
        Private columnBenefitUnit As Global.System.Data.DataColumn
        
        Private columnItemPrice As Global.System.Data.DataColumn
        
        Private columnPriceType As Global.System.Data.DataColumn
        
        Private columnCardAcceptorIdentificationCode As Global.System.Data.DataColumn
        
        Private columnEffectiveDate As Global.System.Data.DataColumn
        
        Private columnEndDate As Global.System.Data.DataColumn
        
        Private columnUPCPluDataLength As Global.System.Data.DataColumn
        
        Private columnPurchaseIndicator As Global.System.Data.DataColumn
        
        Private columnRebateItem As Global.System.Data.DataColumn
        
        Private columnShortProductDescription As Global.System.Data.DataColumn
        
        Private columnAPLTypes As Global.System.Data.DataColumn
        
        Private columnAPLTypesDescription As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "UPCFileExport"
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
        Public ReadOnly Property RecordIdentificationCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecordIdentificationCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecordSequenceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecordSequenceNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MessageTypeIdentifierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMessageTypeIdentifier
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UPC_PLUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPC_PLU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubcategoryCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubcategoryCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubcategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubcategoryDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UnitOfMeasureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitOfMeasure
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PackageSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPackageSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BenefitQuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BenefitUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitUnit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemPrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PriceTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPriceType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CardAcceptorIdentificationCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCardAcceptorIdentificationCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EffectiveDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEffectiveDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UPCPluDataLengthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPCPluDataLength
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PurchaseIndicatorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseIndicator
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RebateItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRebateItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShortProductDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShortProductDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property APLTypesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPLTypes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property APLTypesDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPLTypesDescription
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As UPCFileExportRow
            Get
                Return CType(Me.Rows(index),UPCFileExportRow)
            End Get
        End Property
        
        Public Event UPCFileExportRowChanging As UPCFileExportRowChangeEventHandler
        
        Public Event UPCFileExportRowChanged As UPCFileExportRowChangeEventHandler
        
        Public Event UPCFileExportRowDeleting As UPCFileExportRowChangeEventHandler
        
        Public Event UPCFileExportRowDeleted As UPCFileExportRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUPCFileExportRow(ByVal row As UPCFileExportRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUPCFileExportRow(ByVal RecordIdentificationCode As String, ByVal RecordSequenceNumber As String, ByVal MessageTypeIdentifier As String, ByVal UPC_PLU As String, ByVal ItemDescription As String, ByVal CategoryCode As String, ByVal CategoryDescription As String, ByVal SubcategoryCode As String, ByVal SubcategoryDescription As String, ByVal UnitOfMeasure As String, ByVal PackageSize As String, ByVal BenefitQuantity As String, ByVal BenefitUnit As String, ByVal ItemPrice As String, ByVal PriceType As String, ByVal CardAcceptorIdentificationCode As String, ByVal EffectiveDate As String, ByVal EndDate As String, ByVal UPCPluDataLength As String, ByVal PurchaseIndicator As String, ByVal RebateItem As String, ByVal ShortProductDescription As String, ByVal APLTypes As String, ByVal APLTypesDescription As String) As UPCFileExportRow
            Dim rowUPCFileExportRow As UPCFileExportRow = CType(Me.NewRow,UPCFileExportRow)
            Dim columnValuesArray() As Object = New Object() {RecordIdentificationCode, RecordSequenceNumber, MessageTypeIdentifier, UPC_PLU, ItemDescription, CategoryCode, CategoryDescription, SubcategoryCode, SubcategoryDescription, UnitOfMeasure, PackageSize, BenefitQuantity, BenefitUnit, ItemPrice, PriceType, CardAcceptorIdentificationCode, EffectiveDate, EndDate, UPCPluDataLength, PurchaseIndicator, RebateItem, ShortProductDescription, APLTypes, APLTypesDescription}
            rowUPCFileExportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUPCFileExportRow)
            Return rowUPCFileExportRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As UPCFileExportDataTable = CType(MyBase.Clone,UPCFileExportDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UPCFileExportDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnRecordIdentificationCode = MyBase.Columns("RecordIdentificationCode")
            Me.columnRecordSequenceNumber = MyBase.Columns("RecordSequenceNumber")
            Me.columnMessageTypeIdentifier = MyBase.Columns("MessageTypeIdentifier")
            Me.columnUPC_PLU = MyBase.Columns("UPC_PLU")
            Me.columnItemDescription = MyBase.Columns("ItemDescription")
            Me.columnCategoryCode = MyBase.Columns("CategoryCode")
            Me.columnCategoryDescription = MyBase.Columns("CategoryDescription")
            Me.columnSubcategoryCode = MyBase.Columns("SubcategoryCode")
            Me.columnSubcategoryDescription = MyBase.Columns("SubcategoryDescription")
            Me.columnUnitOfMeasure = MyBase.Columns("UnitOfMeasure")
            Me.columnPackageSize = MyBase.Columns("PackageSize")
            Me.columnBenefitQuantity = MyBase.Columns("BenefitQuantity")
            Me.columnBenefitUnit = MyBase.Columns("BenefitUnit")
            Me.columnItemPrice = MyBase.Columns("ItemPrice")
            Me.columnPriceType = MyBase.Columns("PriceType")
            Me.columnCardAcceptorIdentificationCode = MyBase.Columns("CardAcceptorIdentificationCode")
            Me.columnEffectiveDate = MyBase.Columns("EffectiveDate")
            Me.columnEndDate = MyBase.Columns("EndDate")
            Me.columnUPCPluDataLength = MyBase.Columns("UPCPluDataLength")
            Me.columnPurchaseIndicator = MyBase.Columns("PurchaseIndicator")
            Me.columnRebateItem = MyBase.Columns("RebateItem")
            Me.columnShortProductDescription = MyBase.Columns("ShortProductDescription")
            Me.columnAPLTypes = MyBase.Columns("APLTypes")
            Me.columnAPLTypesDescription = MyBase.Columns("APLTypesDescription")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnRecordIdentificationCode = New Global.System.Data.DataColumn("RecordIdentificationCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecordIdentificationCode)
            Me.columnRecordSequenceNumber = New Global.System.Data.DataColumn("RecordSequenceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecordSequenceNumber)
            Me.columnMessageTypeIdentifier = New Global.System.Data.DataColumn("MessageTypeIdentifier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMessageTypeIdentifier)
            Me.columnUPC_PLU = New Global.System.Data.DataColumn("UPC_PLU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPC_PLU)
            Me.columnItemDescription = New Global.System.Data.DataColumn("ItemDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemDescription)
            Me.columnCategoryCode = New Global.System.Data.DataColumn("CategoryCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryCode)
            Me.columnCategoryDescription = New Global.System.Data.DataColumn("CategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryDescription)
            Me.columnSubcategoryCode = New Global.System.Data.DataColumn("SubcategoryCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubcategoryCode)
            Me.columnSubcategoryDescription = New Global.System.Data.DataColumn("SubcategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubcategoryDescription)
            Me.columnUnitOfMeasure = New Global.System.Data.DataColumn("UnitOfMeasure", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitOfMeasure)
            Me.columnPackageSize = New Global.System.Data.DataColumn("PackageSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPackageSize)
            Me.columnBenefitQuantity = New Global.System.Data.DataColumn("BenefitQuantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefitQuantity)
            Me.columnBenefitUnit = New Global.System.Data.DataColumn("BenefitUnit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefitUnit)
            Me.columnItemPrice = New Global.System.Data.DataColumn("ItemPrice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemPrice)
            Me.columnPriceType = New Global.System.Data.DataColumn("PriceType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriceType)
            Me.columnCardAcceptorIdentificationCode = New Global.System.Data.DataColumn("CardAcceptorIdentificationCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCardAcceptorIdentificationCode)
            Me.columnEffectiveDate = New Global.System.Data.DataColumn("EffectiveDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEffectiveDate)
            Me.columnEndDate = New Global.System.Data.DataColumn("EndDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndDate)
            Me.columnUPCPluDataLength = New Global.System.Data.DataColumn("UPCPluDataLength", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCPluDataLength)
            Me.columnPurchaseIndicator = New Global.System.Data.DataColumn("PurchaseIndicator", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseIndicator)
            Me.columnRebateItem = New Global.System.Data.DataColumn("RebateItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRebateItem)
            Me.columnShortProductDescription = New Global.System.Data.DataColumn("ShortProductDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShortProductDescription)
            Me.columnAPLTypes = New Global.System.Data.DataColumn("APLTypes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPLTypes)
            Me.columnAPLTypesDescription = New Global.System.Data.DataColumn("APLTypesDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPLTypesDescription)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUPCFileExportRow() As UPCFileExportRow
            Return CType(Me.NewRow,UPCFileExportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UPCFileExportRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(UPCFileExportRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.UPCFileExportRowChangedEvent) Is Nothing) Then
                RaiseEvent UPCFileExportRowChanged(Me, New UPCFileExportRowChangeEvent(CType(e.Row,UPCFileExportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.UPCFileExportRowChangingEvent) Is Nothing) Then
                RaiseEvent UPCFileExportRowChanging(Me, New UPCFileExportRowChangeEvent(CType(e.Row,UPCFileExportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.UPCFileExportRowDeletedEvent) Is Nothing) Then
                RaiseEvent UPCFileExportRowDeleted(Me, New UPCFileExportRowChangeEvent(CType(e.Row,UPCFileExportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.UPCFileExportRowDeletingEvent) Is Nothing) Then
                RaiseEvent UPCFileExportRowDeleting(Me, New UPCFileExportRowChangeEvent(CType(e.Row,UPCFileExportRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUPCFileExportRow(ByVal row As UPCFileExportRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsNationalUPCFile = New dsNationalUPCFile()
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
            attribute2.FixedValue = "UPCFileExportDataTable"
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

        Private Sub UPCFileExportDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.APLTypesDescriptionColumn.ColumnName) Then
            End If

        End Sub

    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class BroadBandCategoriesDataTable
        Inherits Global.System.Data.TypedTableBase(Of BroadBandCategoriesRow)
        
        Private columnCategoryCode As Global.System.Data.DataColumn
        
        Private columnCategoryDescription As Global.System.Data.DataColumn
        
        Private columnSubcategoryCode As Global.System.Data.DataColumn
        
        Private columnSubcategoryDescription As Global.System.Data.DataColumn
        
        Private columnSubcategoryShortDescription As Global.System.Data.DataColumn
        
        Private columnUnitOfMeasure As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BroadBandCategories"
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
        Public ReadOnly Property CategoryCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubcategoryCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubcategoryCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubcategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubcategoryDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubcategoryShortDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubcategoryShortDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UnitOfMeasureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitOfMeasure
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BroadBandCategoriesRow
            Get
                Return CType(Me.Rows(index),BroadBandCategoriesRow)
            End Get
        End Property
        
        Public Event BroadBandCategoriesRowChanging As BroadBandCategoriesRowChangeEventHandler
        
        Public Event BroadBandCategoriesRowChanged As BroadBandCategoriesRowChangeEventHandler
        
        Public Event BroadBandCategoriesRowDeleting As BroadBandCategoriesRowChangeEventHandler
        
        Public Event BroadBandCategoriesRowDeleted As BroadBandCategoriesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBroadBandCategoriesRow(ByVal row As BroadBandCategoriesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBroadBandCategoriesRow(ByVal CategoryCode As String, ByVal CategoryDescription As String, ByVal SubcategoryCode As String, ByVal SubcategoryDescription As String, ByVal SubcategoryShortDescription As String, ByVal UnitOfMeasure As String) As BroadBandCategoriesRow
            Dim rowBroadBandCategoriesRow As BroadBandCategoriesRow = CType(Me.NewRow,BroadBandCategoriesRow)
            Dim columnValuesArray() As Object = New Object() {CategoryCode, CategoryDescription, SubcategoryCode, SubcategoryDescription, SubcategoryShortDescription, UnitOfMeasure}
            rowBroadBandCategoriesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBroadBandCategoriesRow)
            Return rowBroadBandCategoriesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BroadBandCategoriesDataTable = CType(MyBase.Clone,BroadBandCategoriesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BroadBandCategoriesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCategoryCode = MyBase.Columns("CategoryCode")
            Me.columnCategoryDescription = MyBase.Columns("CategoryDescription")
            Me.columnSubcategoryCode = MyBase.Columns("SubcategoryCode")
            Me.columnSubcategoryDescription = MyBase.Columns("SubcategoryDescription")
            Me.columnSubcategoryShortDescription = MyBase.Columns("SubcategoryShortDescription")
            Me.columnUnitOfMeasure = MyBase.Columns("UnitOfMeasure")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCategoryCode = New Global.System.Data.DataColumn("CategoryCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryCode)
            Me.columnCategoryDescription = New Global.System.Data.DataColumn("CategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryDescription)
            Me.columnSubcategoryCode = New Global.System.Data.DataColumn("SubcategoryCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubcategoryCode)
            Me.columnSubcategoryDescription = New Global.System.Data.DataColumn("SubcategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubcategoryDescription)
            Me.columnSubcategoryShortDescription = New Global.System.Data.DataColumn("SubcategoryShortDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubcategoryShortDescription)
            Me.columnUnitOfMeasure = New Global.System.Data.DataColumn("UnitOfMeasure", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitOfMeasure)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBroadBandCategoriesRow() As BroadBandCategoriesRow
            Return CType(Me.NewRow,BroadBandCategoriesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BroadBandCategoriesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BroadBandCategoriesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BroadBandCategoriesRowChangedEvent) Is Nothing) Then
                RaiseEvent BroadBandCategoriesRowChanged(Me, New BroadBandCategoriesRowChangeEvent(CType(e.Row,BroadBandCategoriesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BroadBandCategoriesRowChangingEvent) Is Nothing) Then
                RaiseEvent BroadBandCategoriesRowChanging(Me, New BroadBandCategoriesRowChangeEvent(CType(e.Row,BroadBandCategoriesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BroadBandCategoriesRowDeletedEvent) Is Nothing) Then
                RaiseEvent BroadBandCategoriesRowDeleted(Me, New BroadBandCategoriesRowChangeEvent(CType(e.Row,BroadBandCategoriesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BroadBandCategoriesRowDeletingEvent) Is Nothing) Then
                RaiseEvent BroadBandCategoriesRowDeleting(Me, New BroadBandCategoriesRowChangeEvent(CType(e.Row,BroadBandCategoriesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBroadBandCategoriesRow(ByVal row As BroadBandCategoriesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsNationalUPCFile = New dsNationalUPCFile()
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
            attribute2.FixedValue = "BroadBandCategoriesDataTable"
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
    Partial Public Class UPCFileRow
        Inherits Global.System.Data.DataRow
        
        Private tableUPCFile As UPCFileDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUPCFile = CType(Me.Table,UPCFileDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordIdentificationCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.RecordIdentificationCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecordIdentificationCode' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.RecordIdentificationCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordSequenceNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.RecordSequenceNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecordSequenceNumber' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.RecordSequenceNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MessageTypeIdentifier() As Long
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.MessageTypeIdentifierColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MessageTypeIdentifier' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.MessageTypeIdentifierColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPC_PLU() As Long
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.UPC_PLUColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UPC_PLU' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.UPC_PLUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.ItemDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDescription' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.ItemDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CategoryCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.CategoryCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CategoryCode' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.CategoryCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.CategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CategoryDescription' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.CategoryDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubcategoryCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.SubcategoryCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubcategoryCode' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.SubcategoryCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubcategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.SubcategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubcategoryDescription' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.SubcategoryDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitOfMeasure() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.UnitOfMeasureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitOfMeasure' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.UnitOfMeasureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PackageSize() As Double
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.PackageSizeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PackageSize' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.PackageSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BenefitQuantity() As Double
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.BenefitQuantityColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BenefitQuantity' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.BenefitQuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BenefitUnit() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.BenefitUnitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BenefitUnit' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.BenefitUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.ItemPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.ItemPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PriceType() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.PriceTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PriceType' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.PriceTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CardAcceptorIdentificationCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.CardAcceptorIdentificationCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CardAcceptorIdentificationCode' in table 'UPCFile' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.CardAcceptorIdentificationCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EffectiveDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.EffectiveDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EffectiveDate' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.EffectiveDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.EndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EndDate' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.EndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurchaseIndicator() As Long
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.PurchaseIndicatorColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseIndicator' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.PurchaseIndicatorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsPLU() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.IsPLUColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsPLU' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.IsPLUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPCPluDataLength() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.UPCPluDataLengthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UPCPluDataLength' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.UPCPluDataLengthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RebateItem() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.RebateItemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RebateItem' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.RebateItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShortProductDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.ShortProductDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShortProductDescription' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.ShortProductDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APLType() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFile.APLTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APLType' in table 'UPCFile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFile.APLTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecordIdentificationCodeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.RecordIdentificationCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecordIdentificationCodeNull()
            Me(Me.tableUPCFile.RecordIdentificationCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecordSequenceNumberNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.RecordSequenceNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecordSequenceNumberNull()
            Me(Me.tableUPCFile.RecordSequenceNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMessageTypeIdentifierNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.MessageTypeIdentifierColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMessageTypeIdentifierNull()
            Me(Me.tableUPCFile.MessageTypeIdentifierColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUPC_PLUNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.UPC_PLUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUPC_PLUNull()
            Me(Me.tableUPCFile.UPC_PLUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.ItemDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemDescriptionNull()
            Me(Me.tableUPCFile.ItemDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryCodeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.CategoryCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryCodeNull()
            Me(Me.tableUPCFile.CategoryCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.CategoryDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryDescriptionNull()
            Me(Me.tableUPCFile.CategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubcategoryCodeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.SubcategoryCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubcategoryCodeNull()
            Me(Me.tableUPCFile.SubcategoryCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubcategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.SubcategoryDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubcategoryDescriptionNull()
            Me(Me.tableUPCFile.SubcategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnitOfMeasureNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.UnitOfMeasureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnitOfMeasureNull()
            Me(Me.tableUPCFile.UnitOfMeasureColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPackageSizeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.PackageSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPackageSizeNull()
            Me(Me.tableUPCFile.PackageSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBenefitQuantityNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.BenefitQuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBenefitQuantityNull()
            Me(Me.tableUPCFile.BenefitQuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBenefitUnitNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.BenefitUnitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBenefitUnitNull()
            Me(Me.tableUPCFile.BenefitUnitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPriceNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.ItemPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPriceNull()
            Me(Me.tableUPCFile.ItemPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPriceTypeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.PriceTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPriceTypeNull()
            Me(Me.tableUPCFile.PriceTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCardAcceptorIdentificationCodeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.CardAcceptorIdentificationCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCardAcceptorIdentificationCodeNull()
            Me(Me.tableUPCFile.CardAcceptorIdentificationCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEffectiveDateNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.EffectiveDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEffectiveDateNull()
            Me(Me.tableUPCFile.EffectiveDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.EndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEndDateNull()
            Me(Me.tableUPCFile.EndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPurchaseIndicatorNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.PurchaseIndicatorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurchaseIndicatorNull()
            Me(Me.tableUPCFile.PurchaseIndicatorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsPLUNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.IsPLUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsPLUNull()
            Me(Me.tableUPCFile.IsPLUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUPCPluDataLengthNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.UPCPluDataLengthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUPCPluDataLengthNull()
            Me(Me.tableUPCFile.UPCPluDataLengthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRebateItemNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.RebateItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRebateItemNull()
            Me(Me.tableUPCFile.RebateItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShortProductDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.ShortProductDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShortProductDescriptionNull()
            Me(Me.tableUPCFile.ShortProductDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPLTypeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFile.APLTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPLTypeNull()
            Me(Me.tableUPCFile.APLTypeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ResultsRow
        Inherits Global.System.Data.DataRow
        
        Private tableResults As ResultsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableResults = CType(Me.Table,ResultsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NewUPCs() As Long
            Get
                Try 
                    Return CType(Me(Me.tableResults.NewUPCsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NewUPCs' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResults.NewUPCsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpdatedUPCs() As Long
            Get
                Try 
                    Return CType(Me(Me.tableResults.UpdatedUPCsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpdatedUPCs' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResults.UpdatedUPCsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NewSubcat() As Long
            Get
                Try 
                    Return CType(Me(Me.tableResults.NewSubcatColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NewSubcat' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResults.NewSubcatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpdatedSubcat() As Long
            Get
                Try 
                    Return CType(Me(Me.tableResults.UpdatedSubcatColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpdatedSubcat' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableResults.UpdatedSubcatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNewUPCsNull() As Boolean
            Return Me.IsNull(Me.tableResults.NewUPCsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNewUPCsNull()
            Me(Me.tableResults.NewUPCsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpdatedUPCsNull() As Boolean
            Return Me.IsNull(Me.tableResults.UpdatedUPCsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpdatedUPCsNull()
            Me(Me.tableResults.UpdatedUPCsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNewSubcatNull() As Boolean
            Return Me.IsNull(Me.tableResults.NewSubcatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNewSubcatNull()
            Me(Me.tableResults.NewSubcatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpdatedSubcatNull() As Boolean
            Return Me.IsNull(Me.tableResults.UpdatedSubcatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpdatedSubcatNull()
            Me(Me.tableResults.UpdatedSubcatColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class UPCFileExportRow
        Inherits Global.System.Data.DataRow
        
        Private tableUPCFileExport As UPCFileExportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUPCFileExport = CType(Me.Table,UPCFileExportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordIdentificationCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.RecordIdentificationCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecordIdentificationCode' in table 'UPCFileExport' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.RecordIdentificationCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordSequenceNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.RecordSequenceNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecordSequenceNumber' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.RecordSequenceNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MessageTypeIdentifier() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.MessageTypeIdentifierColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MessageTypeIdentifier' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.MessageTypeIdentifierColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPC_PLU() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.UPC_PLUColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UPC_PLU' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.UPC_PLUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.ItemDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDescription' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.ItemDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CategoryCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.CategoryCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CategoryCode' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.CategoryCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.CategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CategoryDescription' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.CategoryDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubcategoryCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.SubcategoryCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubcategoryCode' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.SubcategoryCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubcategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.SubcategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubcategoryDescription' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.SubcategoryDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitOfMeasure() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.UnitOfMeasureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitOfMeasure' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.UnitOfMeasureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PackageSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.PackageSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PackageSize' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.PackageSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BenefitQuantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.BenefitQuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BenefitQuantity' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.BenefitQuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BenefitUnit() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.BenefitUnitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BenefitUnit' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.BenefitUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemPrice() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.ItemPriceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.ItemPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PriceType() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.PriceTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PriceType' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.PriceTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CardAcceptorIdentificationCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.CardAcceptorIdentificationCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CardAcceptorIdentificationCode' in table 'UPCFileExport' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.CardAcceptorIdentificationCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EffectiveDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.EffectiveDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EffectiveDate' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.EffectiveDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EndDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.EndDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EndDate' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.EndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPCPluDataLength() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.UPCPluDataLengthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UPCPluDataLength' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.UPCPluDataLengthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PurchaseIndicator() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.PurchaseIndicatorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseIndicator' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.PurchaseIndicatorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RebateItem() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.RebateItemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RebateItem' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.RebateItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShortProductDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.ShortProductDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShortProductDescription' in table 'UPCFileExport' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.ShortProductDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APLTypes() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.APLTypesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APLTypes' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.APLTypesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APLTypesDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableUPCFileExport.APLTypesDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APLTypesDescription' in table 'UPCFileExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUPCFileExport.APLTypesDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecordIdentificationCodeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.RecordIdentificationCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecordIdentificationCodeNull()
            Me(Me.tableUPCFileExport.RecordIdentificationCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecordSequenceNumberNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.RecordSequenceNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecordSequenceNumberNull()
            Me(Me.tableUPCFileExport.RecordSequenceNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMessageTypeIdentifierNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.MessageTypeIdentifierColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMessageTypeIdentifierNull()
            Me(Me.tableUPCFileExport.MessageTypeIdentifierColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUPC_PLUNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.UPC_PLUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUPC_PLUNull()
            Me(Me.tableUPCFileExport.UPC_PLUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.ItemDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemDescriptionNull()
            Me(Me.tableUPCFileExport.ItemDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryCodeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.CategoryCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryCodeNull()
            Me(Me.tableUPCFileExport.CategoryCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.CategoryDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryDescriptionNull()
            Me(Me.tableUPCFileExport.CategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubcategoryCodeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.SubcategoryCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubcategoryCodeNull()
            Me(Me.tableUPCFileExport.SubcategoryCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubcategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.SubcategoryDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubcategoryDescriptionNull()
            Me(Me.tableUPCFileExport.SubcategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnitOfMeasureNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.UnitOfMeasureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnitOfMeasureNull()
            Me(Me.tableUPCFileExport.UnitOfMeasureColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPackageSizeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.PackageSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPackageSizeNull()
            Me(Me.tableUPCFileExport.PackageSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBenefitQuantityNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.BenefitQuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBenefitQuantityNull()
            Me(Me.tableUPCFileExport.BenefitQuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBenefitUnitNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.BenefitUnitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBenefitUnitNull()
            Me(Me.tableUPCFileExport.BenefitUnitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemPriceNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.ItemPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemPriceNull()
            Me(Me.tableUPCFileExport.ItemPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPriceTypeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.PriceTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPriceTypeNull()
            Me(Me.tableUPCFileExport.PriceTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCardAcceptorIdentificationCodeNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.CardAcceptorIdentificationCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCardAcceptorIdentificationCodeNull()
            Me(Me.tableUPCFileExport.CardAcceptorIdentificationCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEffectiveDateNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.EffectiveDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEffectiveDateNull()
            Me(Me.tableUPCFileExport.EffectiveDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.EndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEndDateNull()
            Me(Me.tableUPCFileExport.EndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUPCPluDataLengthNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.UPCPluDataLengthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUPCPluDataLengthNull()
            Me(Me.tableUPCFileExport.UPCPluDataLengthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPurchaseIndicatorNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.PurchaseIndicatorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurchaseIndicatorNull()
            Me(Me.tableUPCFileExport.PurchaseIndicatorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRebateItemNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.RebateItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRebateItemNull()
            Me(Me.tableUPCFileExport.RebateItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShortProductDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.ShortProductDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShortProductDescriptionNull()
            Me(Me.tableUPCFileExport.ShortProductDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPLTypesNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.APLTypesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPLTypesNull()
            Me(Me.tableUPCFileExport.APLTypesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPLTypesDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableUPCFileExport.APLTypesDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPLTypesDescriptionNull()
            Me(Me.tableUPCFileExport.APLTypesDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class BroadBandCategoriesRow
        Inherits Global.System.Data.DataRow
        
        Private tableBroadBandCategories As BroadBandCategoriesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBroadBandCategories = CType(Me.Table,BroadBandCategoriesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CategoryCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableBroadBandCategories.CategoryCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CategoryCode' in table 'BroadBandCategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBroadBandCategories.CategoryCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableBroadBandCategories.CategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CategoryDescription' in table 'BroadBandCategories' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBroadBandCategories.CategoryDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubcategoryCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableBroadBandCategories.SubcategoryCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubcategoryCode' in table 'BroadBandCategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBroadBandCategories.SubcategoryCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubcategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableBroadBandCategories.SubcategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubcategoryDescription' in table 'BroadBandCategories' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableBroadBandCategories.SubcategoryDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubcategoryShortDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableBroadBandCategories.SubcategoryShortDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubcategoryShortDescription' in table 'BroadBandCategories'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBroadBandCategories.SubcategoryShortDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitOfMeasure() As String
            Get
                Try 
                    Return CType(Me(Me.tableBroadBandCategories.UnitOfMeasureColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitOfMeasure' in table 'BroadBandCategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBroadBandCategories.UnitOfMeasureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryCodeNull() As Boolean
            Return Me.IsNull(Me.tableBroadBandCategories.CategoryCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryCodeNull()
            Me(Me.tableBroadBandCategories.CategoryCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableBroadBandCategories.CategoryDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryDescriptionNull()
            Me(Me.tableBroadBandCategories.CategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubcategoryCodeNull() As Boolean
            Return Me.IsNull(Me.tableBroadBandCategories.SubcategoryCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubcategoryCodeNull()
            Me(Me.tableBroadBandCategories.SubcategoryCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubcategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableBroadBandCategories.SubcategoryDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubcategoryDescriptionNull()
            Me(Me.tableBroadBandCategories.SubcategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubcategoryShortDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableBroadBandCategories.SubcategoryShortDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubcategoryShortDescriptionNull()
            Me(Me.tableBroadBandCategories.SubcategoryShortDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnitOfMeasureNull() As Boolean
            Return Me.IsNull(Me.tableBroadBandCategories.UnitOfMeasureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnitOfMeasureNull()
            Me(Me.tableBroadBandCategories.UnitOfMeasureColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class UPCFileRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As UPCFileRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As UPCFileRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As UPCFileRow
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
    Public Class ResultsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ResultsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ResultsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ResultsRow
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
    Public Class UPCFileExportRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As UPCFileExportRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As UPCFileExportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As UPCFileExportRow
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
    Public Class BroadBandCategoriesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As BroadBandCategoriesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BroadBandCategoriesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BroadBandCategoriesRow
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
    
    Public Class UPCFile1DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
        End Sub
    End Class
End Class
