'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEBTIssuance"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsEBTIssuance
    Inherits Global.System.Data.DataSet
    
    Private tableAggregated As AggregatedDataTable
    
    Private tableEBTBenefitMessage As EBTBenefitMessageDataTable
    
    Private tableIssuanceList As IssuanceListDataTable
    
    Private tablePending As PendingDataTable
    
    Private tableFI_ITEMDETAIL As FI_ITEMDETAILDataTable
    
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
            If (Not (ds.Tables("Aggregated")) Is Nothing) Then
                MyBase.Tables.Add(New AggregatedDataTable(ds.Tables("Aggregated")))
            End If
            If (Not (ds.Tables("EBTBenefitMessage")) Is Nothing) Then
                MyBase.Tables.Add(New EBTBenefitMessageDataTable(ds.Tables("EBTBenefitMessage")))
            End If
            If (Not (ds.Tables("IssuanceList")) Is Nothing) Then
                MyBase.Tables.Add(New IssuanceListDataTable(ds.Tables("IssuanceList")))
            End If
            If (Not (ds.Tables("Pending")) Is Nothing) Then
                MyBase.Tables.Add(New PendingDataTable(ds.Tables("Pending")))
            End If
            If (Not (ds.Tables("FI_ITEMDETAIL")) Is Nothing) Then
                MyBase.Tables.Add(New FI_ITEMDETAILDataTable(ds.Tables("FI_ITEMDETAIL")))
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
    Public ReadOnly Property Aggregated() As AggregatedDataTable
        Get
            Return Me.tableAggregated
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EBTBenefitMessage() As EBTBenefitMessageDataTable
        Get
            Return Me.tableEBTBenefitMessage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property IssuanceList() As IssuanceListDataTable
        Get
            Return Me.tableIssuanceList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Pending() As PendingDataTable
        Get
            Return Me.tablePending
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FI_ITEMDETAIL() As FI_ITEMDETAILDataTable
        Get
            Return Me.tableFI_ITEMDETAIL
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
        Dim cln As dsEBTIssuance = CType(MyBase.Clone,dsEBTIssuance)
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
            If (Not (ds.Tables("Aggregated")) Is Nothing) Then
                MyBase.Tables.Add(New AggregatedDataTable(ds.Tables("Aggregated")))
            End If
            If (Not (ds.Tables("EBTBenefitMessage")) Is Nothing) Then
                MyBase.Tables.Add(New EBTBenefitMessageDataTable(ds.Tables("EBTBenefitMessage")))
            End If
            If (Not (ds.Tables("IssuanceList")) Is Nothing) Then
                MyBase.Tables.Add(New IssuanceListDataTable(ds.Tables("IssuanceList")))
            End If
            If (Not (ds.Tables("Pending")) Is Nothing) Then
                MyBase.Tables.Add(New PendingDataTable(ds.Tables("Pending")))
            End If
            If (Not (ds.Tables("FI_ITEMDETAIL")) Is Nothing) Then
                MyBase.Tables.Add(New FI_ITEMDETAILDataTable(ds.Tables("FI_ITEMDETAIL")))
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
        Me.tableAggregated = CType(MyBase.Tables("Aggregated"),AggregatedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAggregated) Is Nothing) Then
                Me.tableAggregated.InitVars
            End If
        End If
        Me.tableEBTBenefitMessage = CType(MyBase.Tables("EBTBenefitMessage"),EBTBenefitMessageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEBTBenefitMessage) Is Nothing) Then
                Me.tableEBTBenefitMessage.InitVars
            End If
        End If
        Me.tableIssuanceList = CType(MyBase.Tables("IssuanceList"),IssuanceListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableIssuanceList) Is Nothing) Then
                Me.tableIssuanceList.InitVars
            End If
        End If
        Me.tablePending = CType(MyBase.Tables("Pending"),PendingDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePending) Is Nothing) Then
                Me.tablePending.InitVars
            End If
        End If
        Me.tableFI_ITEMDETAIL = CType(MyBase.Tables("FI_ITEMDETAIL"),FI_ITEMDETAILDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFI_ITEMDETAIL) Is Nothing) Then
                Me.tableFI_ITEMDETAIL.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsEBTIssuance"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsEBTIssuance.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAggregated = New AggregatedDataTable()
        MyBase.Tables.Add(Me.tableAggregated)
        Me.tableEBTBenefitMessage = New EBTBenefitMessageDataTable()
        MyBase.Tables.Add(Me.tableEBTBenefitMessage)
        Me.tableIssuanceList = New IssuanceListDataTable()
        MyBase.Tables.Add(Me.tableIssuanceList)
        Me.tablePending = New PendingDataTable()
        MyBase.Tables.Add(Me.tablePending)
        Me.tableFI_ITEMDETAIL = New FI_ITEMDETAILDataTable()
        MyBase.Tables.Add(Me.tableFI_ITEMDETAIL)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAggregated() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEBTBenefitMessage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeIssuanceList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePending() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFI_ITEMDETAIL() As Boolean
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
        Dim ds As dsEBTIssuance = New dsEBTIssuance()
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
    
    Public Function AddIssuanceListRow(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date, ByVal Category As String, ByVal SubCategory As String, ByVal Quantity As String) As IssuanceListRow
        Dim keyValues() As Object = New Object() {StateWICID, FDTU, LDTU, Category, SubCategory}
        Dim existingRow As IssuanceListRow = CType(Me.IssuanceList.Rows.Find(keyValues),IssuanceListRow)
        If (Not (existingRow) Is Nothing) Then
            existingRow.Quantity = CStr(CDec(existingRow.Quantity) + CDec(Quantity))
            Return existingRow
        End If
        Return Me.IssuanceList.AddIssuanceListRow(StateWICID, FDTU, LDTU, Category, SubCategory, Quantity)
    End Function
    
    Public Delegate Sub AggregatedRowChangeEventHandler(ByVal sender As Object, ByVal e As AggregatedRowChangeEvent)
    
    Public Delegate Sub EBTBenefitMessageRowChangeEventHandler(ByVal sender As Object, ByVal e As EBTBenefitMessageRowChangeEvent)
    
    Public Delegate Sub IssuanceListRowChangeEventHandler(ByVal sender As Object, ByVal e As IssuanceListRowChangeEvent)
    
    Public Delegate Sub PendingRowChangeEventHandler(ByVal sender As Object, ByVal e As PendingRowChangeEvent)
    
    Public Delegate Sub FI_ITEMDETAILRowChangeEventHandler(ByVal sender As Object, ByVal e As FI_ITEMDETAILRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class AggregatedDataTable
        Inherits Global.System.Data.TypedTableBase(Of AggregatedRow)
        
        Private columnStateWICID As Global.System.Data.DataColumn
        
        Private columnFirstName As Global.System.Data.DataColumn
        
        Private columnLastName As Global.System.Data.DataColumn
        
        Private columnIssuanceID As Global.System.Data.DataColumn
        
        Private columnFDTU As Global.System.Data.DataColumn
        
        Private columnLDTU As Global.System.Data.DataColumn
        
        Private columnCat As Global.System.Data.DataColumn
        
        Private columnSubCat As Global.System.Data.DataColumn
        
        Private columnDesc As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnUnits As Global.System.Data.DataColumn
        
        Private columnPrintedFDTU As Global.System.Data.DataColumn
        
        Private columnAllowOnStRdmptn As Global.System.Data.DataColumn
        
        Private columnFoodDistId As Global.System.Data.DataColumn
        
        Private columnOnSiteRdmptnPrc As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Aggregated"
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
        Public ReadOnly Property StateWICIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWICID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuanceIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuanceID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubCatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubCat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UnitsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnits
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrintedFDTUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrintedFDTU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AllowOnStRdmptnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllowOnStRdmptn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodDistIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodDistId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OnSiteRdmptnPrcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnSiteRdmptnPrc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AggregatedRow
            Get
                Return CType(Me.Rows(index),AggregatedRow)
            End Get
        End Property
        
        Public Event AggregatedRowChanging As AggregatedRowChangeEventHandler
        
        Public Event AggregatedRowChanged As AggregatedRowChangeEventHandler
        
        Public Event AggregatedRowDeleting As AggregatedRowChangeEventHandler
        
        Public Event AggregatedRowDeleted As AggregatedRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAggregatedRow(ByVal row As AggregatedRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAggregatedRow(ByVal StateWICID As String, ByVal FirstName As String, ByVal LastName As String, ByVal IssuanceID As String, ByVal FDTU As String, ByVal LDTU As String, ByVal Cat As String, ByVal SubCat As String, ByVal Desc As String, ByVal Qty As String, ByVal Units As String, ByVal PrintedFDTU As String, ByVal AllowOnStRdmptn As Boolean, ByVal FoodDistId As String, ByVal OnSiteRdmptnPrc As String) As AggregatedRow
            Dim rowAggregatedRow As AggregatedRow = CType(Me.NewRow,AggregatedRow)
            Dim columnValuesArray() As Object = New Object() {StateWICID, FirstName, LastName, IssuanceID, FDTU, LDTU, Cat, SubCat, Desc, Qty, Units, PrintedFDTU, AllowOnStRdmptn, FoodDistId, OnSiteRdmptnPrc}
            rowAggregatedRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAggregatedRow)
            Return rowAggregatedRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByStateWICIDFDTULDTUCatSubCat(ByVal StateWICID As String, ByVal FDTU As String, ByVal LDTU As String, ByVal Cat As String, ByVal SubCat As String) As AggregatedRow
            Return CType(Me.Rows.Find(New Object() {StateWICID, FDTU, LDTU, Cat, SubCat}),AggregatedRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AggregatedDataTable = CType(MyBase.Clone,AggregatedDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AggregatedDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnStateWICID = MyBase.Columns("StateWICID")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnIssuanceID = MyBase.Columns("IssuanceID")
            Me.columnFDTU = MyBase.Columns("FDTU")
            Me.columnLDTU = MyBase.Columns("LDTU")
            Me.columnCat = MyBase.Columns("Cat")
            Me.columnSubCat = MyBase.Columns("SubCat")
            Me.columnDesc = MyBase.Columns("Desc")
            Me.columnQty = MyBase.Columns("Qty")
            Me.columnUnits = MyBase.Columns("Units")
            Me.columnPrintedFDTU = MyBase.Columns("PrintedFDTU")
            Me.columnAllowOnStRdmptn = MyBase.Columns("AllowOnStRdmptn")
            Me.columnFoodDistId = MyBase.Columns("FoodDistId")
            Me.columnOnSiteRdmptnPrc = MyBase.Columns("OnSiteRdmptnPrc")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnStateWICID = New Global.System.Data.DataColumn("StateWICID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWICID)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnIssuanceID = New Global.System.Data.DataColumn("IssuanceID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuanceID)
            Me.columnFDTU = New Global.System.Data.DataColumn("FDTU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU)
            Me.columnLDTU = New Global.System.Data.DataColumn("LDTU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU)
            Me.columnCat = New Global.System.Data.DataColumn("Cat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCat)
            Me.columnSubCat = New Global.System.Data.DataColumn("SubCat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubCat)
            Me.columnDesc = New Global.System.Data.DataColumn("Desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesc)
            Me.columnQty = New Global.System.Data.DataColumn("Qty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnUnits = New Global.System.Data.DataColumn("Units", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnits)
            Me.columnPrintedFDTU = New Global.System.Data.DataColumn("PrintedFDTU", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrintedFDTU)
            Me.columnAllowOnStRdmptn = New Global.System.Data.DataColumn("AllowOnStRdmptn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAllowOnStRdmptn)
            Me.columnFoodDistId = New Global.System.Data.DataColumn("FoodDistId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodDistId)
            Me.columnOnSiteRdmptnPrc = New Global.System.Data.DataColumn("OnSiteRdmptnPrc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnSiteRdmptnPrc)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnStateWICID, Me.columnFDTU, Me.columnLDTU, Me.columnCat, Me.columnSubCat}, true))
            Me.columnStateWICID.AllowDBNull = false
            Me.columnFDTU.AllowDBNull = false
            Me.columnLDTU.AllowDBNull = false
            Me.columnCat.AllowDBNull = false
            Me.columnSubCat.AllowDBNull = false
            Me.columnAllowOnStRdmptn.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAggregatedRow() As AggregatedRow
            Return CType(Me.NewRow,AggregatedRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AggregatedRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AggregatedRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AggregatedRowChanged(Me, New AggregatedRowChangeEvent(CType(e.Row,AggregatedRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AggregatedRowChanging(Me, New AggregatedRowChangeEvent(CType(e.Row,AggregatedRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AggregatedRowDeleted(Me, New AggregatedRowChangeEvent(CType(e.Row,AggregatedRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AggregatedRowDeleting(Me, New AggregatedRowChangeEvent(CType(e.Row,AggregatedRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAggregatedRow(ByVal row As AggregatedRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTIssuance = New dsEBTIssuance()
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
            attribute2.FixedValue = "AggregatedDataTable"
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
    Public Class EBTBenefitMessageDataTable
        Inherits Global.System.Data.TypedTableBase(Of EBTBenefitMessageRow)
        
        Private columnActionCode As Global.System.Data.DataColumn
        
        Private columnHouseholdID As Global.System.Data.DataColumn
        
        Private columnStartDate As Global.System.Data.DataColumn
        
        Private columnExpireDate As Global.System.Data.DataColumn
        
        Private columnIssuanceNumber As Global.System.Data.DataColumn
        
        Private columnClinicID As Global.System.Data.DataColumn
        
        Private columnScriptItemQty As Global.System.Data.DataColumn
        
        Private columnScriptItemXML As Global.System.Data.DataColumn
        
        Private columnComputer As Global.System.Data.DataColumn
        
        Private columnStateWICID As Global.System.Data.DataColumn
        
        Private columnFDTU As Global.System.Data.DataColumn
        
        Private columnLDTU As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EBTBenefitMessage"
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
        Public ReadOnly Property ActionCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActionCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StartDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStartDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExpireDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpireDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuanceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuanceNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScriptItemQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScriptItemQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScriptItemXMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScriptItemXML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComputerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComputer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWICIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWICID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As EBTBenefitMessageRow
            Get
                Return CType(Me.Rows(index),EBTBenefitMessageRow)
            End Get
        End Property
        
        Public Event EBTBenefitMessageRowChanging As EBTBenefitMessageRowChangeEventHandler
        
        Public Event EBTBenefitMessageRowChanged As EBTBenefitMessageRowChangeEventHandler
        
        Public Event EBTBenefitMessageRowDeleting As EBTBenefitMessageRowChangeEventHandler
        
        Public Event EBTBenefitMessageRowDeleted As EBTBenefitMessageRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddEBTBenefitMessageRow(ByVal row As EBTBenefitMessageRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddEBTBenefitMessageRow(ByVal ActionCode As String, ByVal HouseholdID As String, ByVal StartDate As String, ByVal ExpireDate As String, ByVal IssuanceNumber As String, ByVal ClinicID As String, ByVal ScriptItemQty As String, ByVal ScriptItemXML As String, ByVal Computer As String, ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date) As EBTBenefitMessageRow
            Dim rowEBTBenefitMessageRow As EBTBenefitMessageRow = CType(Me.NewRow,EBTBenefitMessageRow)
            Dim columnValuesArray() As Object = New Object() {ActionCode, HouseholdID, StartDate, ExpireDate, IssuanceNumber, ClinicID, ScriptItemQty, ScriptItemXML, Computer, StateWICID, FDTU, LDTU}
            rowEBTBenefitMessageRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEBTBenefitMessageRow)
            Return rowEBTBenefitMessageRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByIssuanceNumber(ByVal IssuanceNumber As String) As EBTBenefitMessageRow
            Return CType(Me.Rows.Find(New Object() {IssuanceNumber}),EBTBenefitMessageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EBTBenefitMessageDataTable = CType(MyBase.Clone,EBTBenefitMessageDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EBTBenefitMessageDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnActionCode = MyBase.Columns("ActionCode")
            Me.columnHouseholdID = MyBase.Columns("HouseholdID")
            Me.columnStartDate = MyBase.Columns("StartDate")
            Me.columnExpireDate = MyBase.Columns("ExpireDate")
            Me.columnIssuanceNumber = MyBase.Columns("IssuanceNumber")
            Me.columnClinicID = MyBase.Columns("ClinicID")
            Me.columnScriptItemQty = MyBase.Columns("ScriptItemQty")
            Me.columnScriptItemXML = MyBase.Columns("ScriptItemXML")
            Me.columnComputer = MyBase.Columns("Computer")
            Me.columnStateWICID = MyBase.Columns("StateWICID")
            Me.columnFDTU = MyBase.Columns("FDTU")
            Me.columnLDTU = MyBase.Columns("LDTU")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnActionCode = New Global.System.Data.DataColumn("ActionCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActionCode)
            Me.columnHouseholdID = New Global.System.Data.DataColumn("HouseholdID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdID)
            Me.columnStartDate = New Global.System.Data.DataColumn("StartDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartDate)
            Me.columnExpireDate = New Global.System.Data.DataColumn("ExpireDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpireDate)
            Me.columnIssuanceNumber = New Global.System.Data.DataColumn("IssuanceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuanceNumber)
            Me.columnClinicID = New Global.System.Data.DataColumn("ClinicID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicID)
            Me.columnScriptItemQty = New Global.System.Data.DataColumn("ScriptItemQty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScriptItemQty)
            Me.columnScriptItemXML = New Global.System.Data.DataColumn("ScriptItemXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScriptItemXML)
            Me.columnComputer = New Global.System.Data.DataColumn("Computer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComputer)
            Me.columnStateWICID = New Global.System.Data.DataColumn("StateWICID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWICID)
            Me.columnFDTU = New Global.System.Data.DataColumn("FDTU", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU)
            Me.columnLDTU = New Global.System.Data.DataColumn("LDTU", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIssuanceNumber}, true))
            Me.columnIssuanceNumber.AllowDBNull = false
            Me.columnIssuanceNumber.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewEBTBenefitMessageRow() As EBTBenefitMessageRow
            Return CType(Me.NewRow,EBTBenefitMessageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EBTBenefitMessageRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EBTBenefitMessageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent EBTBenefitMessageRowChanged(Me, New EBTBenefitMessageRowChangeEvent(CType(e.Row,EBTBenefitMessageRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent EBTBenefitMessageRowChanging(Me, New EBTBenefitMessageRowChangeEvent(CType(e.Row,EBTBenefitMessageRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent EBTBenefitMessageRowDeleted(Me, New EBTBenefitMessageRowChangeEvent(CType(e.Row,EBTBenefitMessageRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent EBTBenefitMessageRowDeleting(Me, New EBTBenefitMessageRowChangeEvent(CType(e.Row,EBTBenefitMessageRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveEBTBenefitMessageRow(ByVal row As EBTBenefitMessageRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTIssuance = New dsEBTIssuance()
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
            attribute2.FixedValue = "EBTBenefitMessageDataTable"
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
    Public Class IssuanceListDataTable
        Inherits Global.System.Data.TypedTableBase(Of IssuanceListRow)
        
        Private columnStateWICID As Global.System.Data.DataColumn
        
        Private columnFDTU As Global.System.Data.DataColumn
        
        Private columnLDTU As Global.System.Data.DataColumn
        
        Private columnCategory As Global.System.Data.DataColumn
        
        Private columnSubCategory As Global.System.Data.DataColumn
        
        Private columnQuantity As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "IssuanceList"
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
        Public ReadOnly Property StateWICIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWICID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As IssuanceListRow
            Get
                Return CType(Me.Rows(index),IssuanceListRow)
            End Get
        End Property
        
        Public Event IssuanceListRowChanging As IssuanceListRowChangeEventHandler
        
        Public Event IssuanceListRowChanged As IssuanceListRowChangeEventHandler
        
        Public Event IssuanceListRowDeleting As IssuanceListRowChangeEventHandler
        
        Public Event IssuanceListRowDeleted As IssuanceListRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddIssuanceListRow(ByVal row As IssuanceListRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddIssuanceListRow(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date, ByVal Category As String, ByVal SubCategory As String, ByVal Quantity As String) As IssuanceListRow
            Dim rowIssuanceListRow As IssuanceListRow = CType(Me.NewRow,IssuanceListRow)
            Dim columnValuesArray() As Object = New Object() {StateWICID, FDTU, LDTU, Category, SubCategory, Quantity}
            rowIssuanceListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowIssuanceListRow)
            Return rowIssuanceListRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByStateWICIDFDTULDTUCategorySubCategory(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date, ByVal Category As String, ByVal SubCategory As String) As IssuanceListRow
            Return CType(Me.Rows.Find(New Object() {StateWICID, FDTU, LDTU, Category, SubCategory}),IssuanceListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IssuanceListDataTable = CType(MyBase.Clone,IssuanceListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IssuanceListDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnStateWICID = MyBase.Columns("StateWICID")
            Me.columnFDTU = MyBase.Columns("FDTU")
            Me.columnLDTU = MyBase.Columns("LDTU")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnSubCategory = MyBase.Columns("SubCategory")
            Me.columnQuantity = MyBase.Columns("Quantity")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnStateWICID = New Global.System.Data.DataColumn("StateWICID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWICID)
            Me.columnFDTU = New Global.System.Data.DataColumn("FDTU", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU)
            Me.columnLDTU = New Global.System.Data.DataColumn("LDTU", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU)
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnSubCategory = New Global.System.Data.DataColumn("SubCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubCategory)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("IssuanceListKey1", New Global.System.Data.DataColumn() {Me.columnStateWICID, Me.columnFDTU, Me.columnLDTU, Me.columnCategory, Me.columnSubCategory}, true))
            Me.columnStateWICID.AllowDBNull = false
            Me.columnFDTU.AllowDBNull = false
            Me.columnLDTU.AllowDBNull = false
            Me.columnCategory.AllowDBNull = false
            Me.columnSubCategory.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewIssuanceListRow() As IssuanceListRow
            Return CType(Me.NewRow,IssuanceListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IssuanceListRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IssuanceListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent IssuanceListRowChanged(Me, New IssuanceListRowChangeEvent(CType(e.Row,IssuanceListRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent IssuanceListRowChanging(Me, New IssuanceListRowChangeEvent(CType(e.Row,IssuanceListRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent IssuanceListRowDeleted(Me, New IssuanceListRowChangeEvent(CType(e.Row,IssuanceListRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent IssuanceListRowDeleting(Me, New IssuanceListRowChangeEvent(CType(e.Row,IssuanceListRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveIssuanceListRow(ByVal row As IssuanceListRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTIssuance = New dsEBTIssuance()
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
            attribute2.FixedValue = "IssuanceListDataTable"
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
    Public Class PendingDataTable
        Inherits Global.System.Data.TypedTableBase(Of PendingRow)
        
        Private columnHOUSEHOLDID As Global.System.Data.DataColumn
        
        Private columnSTATEWICID As Global.System.Data.DataColumn
        
        Private columnFOODINSTRUMENTSETID As Global.System.Data.DataColumn
        
        Private columnEBTISSUANCENBR As Global.System.Data.DataColumn
        
        Private columnERRORCODE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Pending"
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
        Public ReadOnly Property HOUSEHOLDIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHOUSEHOLDID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STATEWICIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATEWICID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODINSTRUMENTSETIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODINSTRUMENTSETID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EBTISSUANCENBRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEBTISSUANCENBR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ERRORCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnERRORCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As PendingRow
            Get
                Return CType(Me.Rows(index),PendingRow)
            End Get
        End Property
        
        Public Event PendingRowChanging As PendingRowChangeEventHandler
        
        Public Event PendingRowChanged As PendingRowChangeEventHandler
        
        Public Event PendingRowDeleting As PendingRowChangeEventHandler
        
        Public Event PendingRowDeleted As PendingRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddPendingRow(ByVal row As PendingRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddPendingRow(ByVal HOUSEHOLDID As String, ByVal STATEWICID As String, ByVal FOODINSTRUMENTSETID As Integer, ByVal EBTISSUANCENBR As Integer, ByVal ERRORCODE As String) As PendingRow
            Dim rowPendingRow As PendingRow = CType(Me.NewRow,PendingRow)
            Dim columnValuesArray() As Object = New Object() {HOUSEHOLDID, STATEWICID, FOODINSTRUMENTSETID, EBTISSUANCENBR, ERRORCODE}
            rowPendingRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPendingRow)
            Return rowPendingRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByHOUSEHOLDIDSTATEWICIDFOODINSTRUMENTSETID(ByVal HOUSEHOLDID As String, ByVal STATEWICID As String, ByVal FOODINSTRUMENTSETID As Integer) As PendingRow
            Return CType(Me.Rows.Find(New Object() {HOUSEHOLDID, STATEWICID, FOODINSTRUMENTSETID}),PendingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PendingDataTable = CType(MyBase.Clone,PendingDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PendingDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnHOUSEHOLDID = MyBase.Columns("HOUSEHOLDID")
            Me.columnSTATEWICID = MyBase.Columns("STATEWICID")
            Me.columnFOODINSTRUMENTSETID = MyBase.Columns("FOODINSTRUMENTSETID")
            Me.columnEBTISSUANCENBR = MyBase.Columns("EBTISSUANCENBR")
            Me.columnERRORCODE = MyBase.Columns("ERRORCODE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnHOUSEHOLDID = New Global.System.Data.DataColumn("HOUSEHOLDID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOUSEHOLDID)
            Me.columnSTATEWICID = New Global.System.Data.DataColumn("STATEWICID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATEWICID)
            Me.columnFOODINSTRUMENTSETID = New Global.System.Data.DataColumn("FOODINSTRUMENTSETID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODINSTRUMENTSETID)
            Me.columnEBTISSUANCENBR = New Global.System.Data.DataColumn("EBTISSUANCENBR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEBTISSUANCENBR)
            Me.columnERRORCODE = New Global.System.Data.DataColumn("ERRORCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnERRORCODE)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PendingKey1", New Global.System.Data.DataColumn() {Me.columnHOUSEHOLDID, Me.columnSTATEWICID, Me.columnFOODINSTRUMENTSETID}, true))
            Me.columnHOUSEHOLDID.AllowDBNull = false
            Me.columnSTATEWICID.AllowDBNull = false
            Me.columnFOODINSTRUMENTSETID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewPendingRow() As PendingRow
            Return CType(Me.NewRow,PendingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PendingRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PendingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PendingRowChanged(Me, New PendingRowChangeEvent(CType(e.Row,PendingRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PendingRowChanging(Me, New PendingRowChangeEvent(CType(e.Row,PendingRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PendingRowDeleted(Me, New PendingRowChangeEvent(CType(e.Row,PendingRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PendingRowDeleting(Me, New PendingRowChangeEvent(CType(e.Row,PendingRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovePendingRow(ByVal row As PendingRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTIssuance = New dsEBTIssuance()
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
            attribute2.FixedValue = "PendingDataTable"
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
    Public Class FI_ITEMDETAILDataTable
        Inherits Global.System.Data.TypedTableBase(Of FI_ITEMDETAILRow)
        
        Private columnDETAILITEMID As Global.System.Data.DataColumn
        
        Private columnFOODINSTRUMENTID As Global.System.Data.DataColumn
        
        Private columnFOODCATEGORYCD As Global.System.Data.DataColumn
        
        Private columnFOODSUBCATEGORYCD As Global.System.Data.DataColumn
        
        Private columnDISTRIBUTIONITEMID As Global.System.Data.DataColumn
        
        Private columnITEMQUANTITY As Global.System.Data.DataColumn
        
        Private columnTRANSACTIONTYPEID As Global.System.Data.DataColumn
        
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnCREATEDTTM As Global.System.Data.DataColumn
        
        Private columnMODIFYUSERID As Global.System.Data.DataColumn
        
        Private columnMODIFYDTTM As Global.System.Data.DataColumn
        
        Private columnHOUSEHOLDCHANGEEBTID As Global.System.Data.DataColumn
        
        Private columnFOODINSTRUMENTSETID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FI_ITEMDETAIL"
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
        Public ReadOnly Property DETAILITEMIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDETAILITEMID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODINSTRUMENTIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODINSTRUMENTID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODCATEGORYCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODCATEGORYCD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODSUBCATEGORYCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODSUBCATEGORYCD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DISTRIBUTIONITEMIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDISTRIBUTIONITEMID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEMQUANTITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEMQUANTITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TRANSACTIONTYPEIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTRANSACTIONTYPEID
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
        Public ReadOnly Property HOUSEHOLDCHANGEEBTIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHOUSEHOLDCHANGEEBTID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODINSTRUMENTSETIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODINSTRUMENTSETID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return MyBase.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As FI_ITEMDETAILRow
            Get
                Return CType(Me.Rows(index),FI_ITEMDETAILRow)
            End Get
        End Property
        
        Public Event FI_ITEMDETAILRowChanging As FI_ITEMDETAILRowChangeEventHandler
        
        Public Event FI_ITEMDETAILRowChanged As FI_ITEMDETAILRowChangeEventHandler
        
        Public Event FI_ITEMDETAILRowDeleting As FI_ITEMDETAILRowChangeEventHandler
        
        Public Event FI_ITEMDETAILRowDeleted As FI_ITEMDETAILRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFI_ITEMDETAILRow(ByVal row As FI_ITEMDETAILRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFI_ITEMDETAILRow(ByVal DETAILITEMID As Integer, ByVal FOODINSTRUMENTID As Integer, ByVal FOODCATEGORYCD As String, ByVal FOODSUBCATEGORYCD As String, ByVal DISTRIBUTIONITEMID As Integer, ByVal ITEMQUANTITY As Decimal, ByVal TRANSACTIONTYPEID As String, ByVal CREATEUSERID As String, ByVal CREATEDTTM As Date, ByVal MODIFYUSERID As String, ByVal MODIFYDTTM As Date, ByVal HOUSEHOLDCHANGEEBTID As Integer, ByVal FOODINSTRUMENTSETID As Integer) As FI_ITEMDETAILRow
            Dim rowFI_ITEMDETAILRow As FI_ITEMDETAILRow = CType(Me.NewRow,FI_ITEMDETAILRow)
            Dim columnValuesArray() As Object = New Object() {DETAILITEMID, FOODINSTRUMENTID, FOODCATEGORYCD, FOODSUBCATEGORYCD, DISTRIBUTIONITEMID, ITEMQUANTITY, TRANSACTIONTYPEID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, HOUSEHOLDCHANGEEBTID, FOODINSTRUMENTSETID}
            rowFI_ITEMDETAILRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFI_ITEMDETAILRow)
            Return rowFI_ITEMDETAILRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FI_ITEMDETAILDataTable = CType(MyBase.Clone,FI_ITEMDETAILDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FI_ITEMDETAILDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDETAILITEMID = MyBase.Columns("DETAILITEMID")
            Me.columnFOODINSTRUMENTID = MyBase.Columns("FOODINSTRUMENTID")
            Me.columnFOODCATEGORYCD = MyBase.Columns("FOODCATEGORYCD")
            Me.columnFOODSUBCATEGORYCD = MyBase.Columns("FOODSUBCATEGORYCD")
            Me.columnDISTRIBUTIONITEMID = MyBase.Columns("DISTRIBUTIONITEMID")
            Me.columnITEMQUANTITY = MyBase.Columns("ITEMQUANTITY")
            Me.columnTRANSACTIONTYPEID = MyBase.Columns("TRANSACTIONTYPEID")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
            Me.columnHOUSEHOLDCHANGEEBTID = MyBase.Columns("HOUSEHOLDCHANGEEBTID")
            Me.columnFOODINSTRUMENTSETID = MyBase.Columns("FOODINSTRUMENTSETID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDETAILITEMID = New Global.System.Data.DataColumn("DETAILITEMID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDETAILITEMID)
            Me.columnFOODINSTRUMENTID = New Global.System.Data.DataColumn("FOODINSTRUMENTID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODINSTRUMENTID)
            Me.columnFOODCATEGORYCD = New Global.System.Data.DataColumn("FOODCATEGORYCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODCATEGORYCD)
            Me.columnFOODSUBCATEGORYCD = New Global.System.Data.DataColumn("FOODSUBCATEGORYCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODSUBCATEGORYCD)
            Me.columnDISTRIBUTIONITEMID = New Global.System.Data.DataColumn("DISTRIBUTIONITEMID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDISTRIBUTIONITEMID)
            Me.columnITEMQUANTITY = New Global.System.Data.DataColumn("ITEMQUANTITY", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEMQUANTITY)
            Me.columnTRANSACTIONTYPEID = New Global.System.Data.DataColumn("TRANSACTIONTYPEID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTRANSACTIONTYPEID)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.columnHOUSEHOLDCHANGEEBTID = New Global.System.Data.DataColumn("HOUSEHOLDCHANGEEBTID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOUSEHOLDCHANGEEBTID)
            Me.columnFOODINSTRUMENTSETID = New Global.System.Data.DataColumn("FOODINSTRUMENTSETID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODINSTRUMENTSETID)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFI_ITEMDETAILRow() As FI_ITEMDETAILRow
            Return CType(Me.NewRow,FI_ITEMDETAILRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FI_ITEMDETAILRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FI_ITEMDETAILRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent FI_ITEMDETAILRowChanged(Me, New FI_ITEMDETAILRowChangeEvent(CType(e.Row,FI_ITEMDETAILRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent FI_ITEMDETAILRowChanging(Me, New FI_ITEMDETAILRowChangeEvent(CType(e.Row,FI_ITEMDETAILRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent FI_ITEMDETAILRowDeleted(Me, New FI_ITEMDETAILRowChangeEvent(CType(e.Row,FI_ITEMDETAILRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent FI_ITEMDETAILRowDeleting(Me, New FI_ITEMDETAILRowChangeEvent(CType(e.Row,FI_ITEMDETAILRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFI_ITEMDETAILRow(ByVal row As FI_ITEMDETAILRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTIssuance = New dsEBTIssuance()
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
            attribute2.FixedValue = "FI_ITEMDETAILDataTable"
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
    Public Class AggregatedRow
        Inherits Global.System.Data.DataRow
        
        Private tableAggregated As AggregatedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAggregated = CType(Me.Table,AggregatedDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWICID() As String
            Get
                Return CType(Me(Me.tableAggregated.StateWICIDColumn),String)
            End Get
            Set
                Me(Me.tableAggregated.StateWICIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAggregated.FirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstName' in table 'Aggregated' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAggregated.FirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAggregated.LastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastName' in table 'Aggregated' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAggregated.LastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssuanceID() As String
            Get
                Try 
                    Return CType(Me(Me.tableAggregated.IssuanceIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssuanceID' in table 'Aggregated' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAggregated.IssuanceIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU() As String
            Get
                Return CType(Me(Me.tableAggregated.FDTUColumn),String)
            End Get
            Set
                Me(Me.tableAggregated.FDTUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU() As String
            Get
                Return CType(Me(Me.tableAggregated.LDTUColumn),String)
            End Get
            Set
                Me(Me.tableAggregated.LDTUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cat() As String
            Get
                Return CType(Me(Me.tableAggregated.CatColumn),String)
            End Get
            Set
                Me(Me.tableAggregated.CatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubCat() As String
            Get
                Return CType(Me(Me.tableAggregated.SubCatColumn),String)
            End Get
            Set
                Me(Me.tableAggregated.SubCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableAggregated.DescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Desc' in table 'Aggregated' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAggregated.DescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As String
            Get
                Try 
                    Return CType(Me(Me.tableAggregated.QtyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'Aggregated' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAggregated.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Units() As String
            Get
                Try 
                    Return CType(Me(Me.tableAggregated.UnitsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Units' in table 'Aggregated' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAggregated.UnitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrintedFDTU() As String
            Get
                Try 
                    Return CType(Me(Me.tableAggregated.PrintedFDTUColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrintedFDTU' in table 'Aggregated' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAggregated.PrintedFDTUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AllowOnStRdmptn() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAggregated.AllowOnStRdmptnColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AllowOnStRdmptn' in table 'Aggregated' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAggregated.AllowOnStRdmptnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodDistId() As String
            Get
                Try 
                    Return CType(Me(Me.tableAggregated.FoodDistIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodDistId' in table 'Aggregated' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAggregated.FoodDistIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OnSiteRdmptnPrc() As String
            Get
                Try 
                    Return CType(Me(Me.tableAggregated.OnSiteRdmptnPrcColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OnSiteRdmptnPrc' in table 'Aggregated' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAggregated.OnSiteRdmptnPrcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableAggregated.FirstNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirstNameNull()
            Me(Me.tableAggregated.FirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableAggregated.LastNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastNameNull()
            Me(Me.tableAggregated.LastNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuanceIDNull() As Boolean
            Return Me.IsNull(Me.tableAggregated.IssuanceIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuanceIDNull()
            Me(Me.tableAggregated.IssuanceIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescNull() As Boolean
            Return Me.IsNull(Me.tableAggregated.DescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescNull()
            Me(Me.tableAggregated.DescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNull() As Boolean
            Return Me.IsNull(Me.tableAggregated.QtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNull()
            Me(Me.tableAggregated.QtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnitsNull() As Boolean
            Return Me.IsNull(Me.tableAggregated.UnitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnitsNull()
            Me(Me.tableAggregated.UnitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrintedFDTUNull() As Boolean
            Return Me.IsNull(Me.tableAggregated.PrintedFDTUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrintedFDTUNull()
            Me(Me.tableAggregated.PrintedFDTUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAllowOnStRdmptnNull() As Boolean
            Return Me.IsNull(Me.tableAggregated.AllowOnStRdmptnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAllowOnStRdmptnNull()
            Me(Me.tableAggregated.AllowOnStRdmptnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodDistIdNull() As Boolean
            Return Me.IsNull(Me.tableAggregated.FoodDistIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodDistIdNull()
            Me(Me.tableAggregated.FoodDistIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOnSiteRdmptnPrcNull() As Boolean
            Return Me.IsNull(Me.tableAggregated.OnSiteRdmptnPrcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOnSiteRdmptnPrcNull()
            Me(Me.tableAggregated.OnSiteRdmptnPrcColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Property dtFDTU As Date
            Get
                Dim d As Date = Date.MinValue
                Date.TryParse(Me.FDTU, d)
                Return d
            End Get
            Set(value As Date)
                Me.FDTU = Format(value, "yyyy-MM-dd HH:mm:ss.fff")
            End Set
        End Property
        
        Public Property dtLDTU As Date
            Get
                Dim d As Date = Date.MinValue
                Date.TryParse(Me.LDTU, d)
                Return d
            End Get
            Set(value As Date)
                Me.LDTU = Format(value, "yyyy-MM-dd HH:mm:ss.fff")
            End Set
        End Property
        
        Public Property dtPrintedFDTU As Date
            Get
                If Me.IsPrintedFDTUNull Then Return Date.MinValue
                Dim d As Date = Date.MinValue
                Date.TryParse(Me.PrintedFDTU, d)
                Return d
            End Get
            Set(value As Date)
                If value = Date.MinValue Then
                    Me.SetPrintedFDTUNull()
                Else
                    Me.PrintedFDTU = Format(value, "yyyy-MM-dd HH:mm:ss.fff")
                End If
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EBTBenefitMessageRow
        Inherits Global.System.Data.DataRow
        
        Private tableEBTBenefitMessage As EBTBenefitMessageDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEBTBenefitMessage = CType(Me.Table,EBTBenefitMessageDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ActionCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTBenefitMessage.ActionCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActionCode' in table 'EBTBenefitMessage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTBenefitMessage.ActionCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdID() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTBenefitMessage.HouseholdIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdID' in table 'EBTBenefitMessage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTBenefitMessage.HouseholdIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StartDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTBenefitMessage.StartDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StartDate' in table 'EBTBenefitMessage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTBenefitMessage.StartDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExpireDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTBenefitMessage.ExpireDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExpireDate' in table 'EBTBenefitMessage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTBenefitMessage.ExpireDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssuanceNumber() As String
            Get
                Return CType(Me(Me.tableEBTBenefitMessage.IssuanceNumberColumn),String)
            End Get
            Set
                Me(Me.tableEBTBenefitMessage.IssuanceNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicID() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTBenefitMessage.ClinicIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicID' in table 'EBTBenefitMessage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTBenefitMessage.ClinicIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScriptItemQty() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTBenefitMessage.ScriptItemQtyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScriptItemQty' in table 'EBTBenefitMessage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTBenefitMessage.ScriptItemQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScriptItemXML() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTBenefitMessage.ScriptItemXMLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScriptItemXML' in table 'EBTBenefitMessage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTBenefitMessage.ScriptItemXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Computer() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTBenefitMessage.ComputerColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Computer' in table 'EBTBenefitMessage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTBenefitMessage.ComputerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWICID() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTBenefitMessage.StateWICIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWICID' in table 'EBTBenefitMessage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTBenefitMessage.StateWICIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEBTBenefitMessage.FDTUColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU' in table 'EBTBenefitMessage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTBenefitMessage.FDTUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEBTBenefitMessage.LDTUColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU' in table 'EBTBenefitMessage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTBenefitMessage.LDTUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActionCodeNull() As Boolean
            Return Me.IsNull(Me.tableEBTBenefitMessage.ActionCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActionCodeNull()
            Me(Me.tableEBTBenefitMessage.ActionCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdIDNull() As Boolean
            Return Me.IsNull(Me.tableEBTBenefitMessage.HouseholdIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdIDNull()
            Me(Me.tableEBTBenefitMessage.HouseholdIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStartDateNull() As Boolean
            Return Me.IsNull(Me.tableEBTBenefitMessage.StartDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStartDateNull()
            Me(Me.tableEBTBenefitMessage.StartDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExpireDateNull() As Boolean
            Return Me.IsNull(Me.tableEBTBenefitMessage.ExpireDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExpireDateNull()
            Me(Me.tableEBTBenefitMessage.ExpireDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicIDNull() As Boolean
            Return Me.IsNull(Me.tableEBTBenefitMessage.ClinicIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicIDNull()
            Me(Me.tableEBTBenefitMessage.ClinicIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScriptItemQtyNull() As Boolean
            Return Me.IsNull(Me.tableEBTBenefitMessage.ScriptItemQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScriptItemQtyNull()
            Me(Me.tableEBTBenefitMessage.ScriptItemQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScriptItemXMLNull() As Boolean
            Return Me.IsNull(Me.tableEBTBenefitMessage.ScriptItemXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScriptItemXMLNull()
            Me(Me.tableEBTBenefitMessage.ScriptItemXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComputerNull() As Boolean
            Return Me.IsNull(Me.tableEBTBenefitMessage.ComputerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComputerNull()
            Me(Me.tableEBTBenefitMessage.ComputerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateWICIDNull() As Boolean
            Return Me.IsNull(Me.tableEBTBenefitMessage.StateWICIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateWICIDNull()
            Me(Me.tableEBTBenefitMessage.StateWICIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTUNull() As Boolean
            Return Me.IsNull(Me.tableEBTBenefitMessage.FDTUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTUNull()
            Me(Me.tableEBTBenefitMessage.FDTUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTUNull() As Boolean
            Return Me.IsNull(Me.tableEBTBenefitMessage.LDTUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTUNull()
            Me(Me.tableEBTBenefitMessage.LDTUColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class IssuanceListRow
        Inherits Global.System.Data.DataRow
        
        Private tableIssuanceList As IssuanceListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIssuanceList = CType(Me.Table,IssuanceListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWICID() As String
            Get
                Return CType(Me(Me.tableIssuanceList.StateWICIDColumn),String)
            End Get
            Set
                Me(Me.tableIssuanceList.StateWICIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU() As Date
            Get
                Return CType(Me(Me.tableIssuanceList.FDTUColumn),Date)
            End Get
            Set
                Me(Me.tableIssuanceList.FDTUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU() As Date
            Get
                Return CType(Me(Me.tableIssuanceList.LDTUColumn),Date)
            End Get
            Set
                Me(Me.tableIssuanceList.LDTUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category() As String
            Get
                Return CType(Me(Me.tableIssuanceList.CategoryColumn),String)
            End Get
            Set
                Me(Me.tableIssuanceList.CategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubCategory() As String
            Get
                Return CType(Me(Me.tableIssuanceList.SubCategoryColumn),String)
            End Get
            Set
                Me(Me.tableIssuanceList.SubCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableIssuanceList.QuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'IssuanceList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIssuanceList.QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableIssuanceList.QuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuantityNull()
            Me(Me.tableIssuanceList.QuantityColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PendingRow
        Inherits Global.System.Data.DataRow
        
        Private tablePending As PendingDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePending = CType(Me.Table,PendingDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HOUSEHOLDID() As String
            Get
                Return CType(Me(Me.tablePending.HOUSEHOLDIDColumn),String)
            End Get
            Set
                Me(Me.tablePending.HOUSEHOLDIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATEWICID() As String
            Get
                Return CType(Me(Me.tablePending.STATEWICIDColumn),String)
            End Get
            Set
                Me(Me.tablePending.STATEWICIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODINSTRUMENTSETID() As Integer
            Get
                Return CType(Me(Me.tablePending.FOODINSTRUMENTSETIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePending.FOODINSTRUMENTSETIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EBTISSUANCENBR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePending.EBTISSUANCENBRColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EBTISSUANCENBR' in table 'Pending' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePending.EBTISSUANCENBRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ERRORCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePending.ERRORCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ERRORCODE' in table 'Pending' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePending.ERRORCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEBTISSUANCENBRNull() As Boolean
            Return Me.IsNull(Me.tablePending.EBTISSUANCENBRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEBTISSUANCENBRNull()
            Me(Me.tablePending.EBTISSUANCENBRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsERRORCODENull() As Boolean
            Return Me.IsNull(Me.tablePending.ERRORCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetERRORCODENull()
            Me(Me.tablePending.ERRORCODEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FI_ITEMDETAILRow
        Inherits Global.System.Data.DataRow
        
        Private tableFI_ITEMDETAIL As FI_ITEMDETAILDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFI_ITEMDETAIL = CType(Me.Table,FI_ITEMDETAILDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DETAILITEMID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.DETAILITEMIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DETAILITEMID' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.DETAILITEMIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODINSTRUMENTID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.FOODINSTRUMENTIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOODINSTRUMENTID' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.FOODINSTRUMENTIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODCATEGORYCD() As String
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.FOODCATEGORYCDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOODCATEGORYCD' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.FOODCATEGORYCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODSUBCATEGORYCD() As String
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.FOODSUBCATEGORYCDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOODSUBCATEGORYCD' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.FOODSUBCATEGORYCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DISTRIBUTIONITEMID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.DISTRIBUTIONITEMIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DISTRIBUTIONITEMID' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.DISTRIBUTIONITEMIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEMQUANTITY() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.ITEMQUANTITYColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEMQUANTITY' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.ITEMQUANTITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TRANSACTIONTYPEID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.TRANSACTIONTYPEIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TRANSACTIONTYPEID' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.TRANSACTIONTYPEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.CREATEDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.CREATEDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.MODIFYUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.MODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.MODIFYDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HOUSEHOLDCHANGEEBTID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.HOUSEHOLDCHANGEEBTIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HOUSEHOLDCHANGEEBTID' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.HOUSEHOLDCHANGEEBTIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODINSTRUMENTSETID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFI_ITEMDETAIL.FOODINSTRUMENTSETIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOODINSTRUMENTSETID' in table 'FI_ITEMDETAIL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFI_ITEMDETAIL.FOODINSTRUMENTSETIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDETAILITEMIDNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.DETAILITEMIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDETAILITEMIDNull()
            Me(Me.tableFI_ITEMDETAIL.DETAILITEMIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOODINSTRUMENTIDNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.FOODINSTRUMENTIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOODINSTRUMENTIDNull()
            Me(Me.tableFI_ITEMDETAIL.FOODINSTRUMENTIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOODCATEGORYCDNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.FOODCATEGORYCDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOODCATEGORYCDNull()
            Me(Me.tableFI_ITEMDETAIL.FOODCATEGORYCDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOODSUBCATEGORYCDNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.FOODSUBCATEGORYCDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOODSUBCATEGORYCDNull()
            Me(Me.tableFI_ITEMDETAIL.FOODSUBCATEGORYCDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDISTRIBUTIONITEMIDNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.DISTRIBUTIONITEMIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDISTRIBUTIONITEMIDNull()
            Me(Me.tableFI_ITEMDETAIL.DISTRIBUTIONITEMIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEMQUANTITYNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.ITEMQUANTITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEMQUANTITYNull()
            Me(Me.tableFI_ITEMDETAIL.ITEMQUANTITYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTRANSACTIONTYPEIDNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.TRANSACTIONTYPEIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTRANSACTIONTYPEIDNull()
            Me(Me.tableFI_ITEMDETAIL.TRANSACTIONTYPEIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.CREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tableFI_ITEMDETAIL.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.CREATEDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tableFI_ITEMDETAIL.CREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.MODIFYUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tableFI_ITEMDETAIL.MODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.MODIFYDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tableFI_ITEMDETAIL.MODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHOUSEHOLDCHANGEEBTIDNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.HOUSEHOLDCHANGEEBTIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHOUSEHOLDCHANGEEBTIDNull()
            Me(Me.tableFI_ITEMDETAIL.HOUSEHOLDCHANGEEBTIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOODINSTRUMENTSETIDNull() As Boolean
            Return Me.IsNull(Me.tableFI_ITEMDETAIL.FOODINSTRUMENTSETIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOODINSTRUMENTSETIDNull()
            Me(Me.tableFI_ITEMDETAIL.FOODINSTRUMENTSETIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AggregatedRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As AggregatedRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AggregatedRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AggregatedRow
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
    Public Class EBTBenefitMessageRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EBTBenefitMessageRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EBTBenefitMessageRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EBTBenefitMessageRow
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
    Public Class IssuanceListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As IssuanceListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As IssuanceListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As IssuanceListRow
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
    Public Class PendingRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PendingRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As PendingRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As PendingRow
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
    Public Class FI_ITEMDETAILRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FI_ITEMDETAILRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FI_ITEMDETAILRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FI_ITEMDETAILRow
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
