'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEBTTransactionHistory"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsEBTTransactionHistory
    Inherits Global.System.Data.DataSet
    
    Private tableParameterValues As ParameterValuesDataTable
    
    Private tableTransactionHistory As TransactionHistoryDataTable

    Private tableTransactionDetails As TransactionDetailsDataTable

    Private tableTransactionSummary As TransactionSummaryDataTable

    Private tableTransactionHistoryDetails As TransactionHistoryDetailsDataTable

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
    Protected Sub New(info As Global.System.Runtime.Serialization.SerializationInfo, context As Global.System.Runtime.Serialization.StreamingContext)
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
            If (Not (ds.Tables("ParameterValues")) Is Nothing) Then
                MyBase.Tables.Add(New ParameterValuesDataTable(ds.Tables("ParameterValues")))
            End If
            If (Not (ds.Tables("TransactionHistory")) Is Nothing) Then
                MyBase.Tables.Add(New TransactionHistoryDataTable(ds.Tables("TransactionHistory")))
            End If
            If (Not (ds.Tables("TransactionDetails")) Is Nothing) Then
                MyBase.Tables.Add(New TransactionDetailsDataTable(ds.Tables("TransactionDetails")))
            End If
            If (Not (ds.Tables("TransactionSummary")) Is Nothing) Then
                MyBase.Tables.Add(New TransactionSummaryDataTable(ds.Tables("TransactionSummary")))
            End If
            If (Not (ds.Tables("TransactionHistoryDetails")) Is Nothing) Then
                MyBase.Tables.Add(New TransactionHistoryDetailsDataTable(ds.Tables("TransactionHistoryDetails")))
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
    Public ReadOnly Property ParameterValues() As ParameterValuesDataTable
        Get
            Return Me.tableParameterValues
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TransactionHistory() As TransactionHistoryDataTable
        Get
            Return Me.tableTransactionHistory
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TransactionDetails() As TransactionDetailsDataTable
        Get
            Return Me.tableTransactionDetails
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TransactionSummary() As TransactionSummaryDataTable
        Get
            Return Me.tableTransactionSummary
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TransactionHistoryDetails() As TransactionHistoryDetailsDataTable
        Get
            Return Me.tableTransactionHistoryDetails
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
        Dim cln As dsEBTTransactionHistory = CType(MyBase.Clone,dsEBTTransactionHistory)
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
    Protected Overrides Sub ReadXmlSerializable(reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("ParameterValues")) Is Nothing) Then
                MyBase.Tables.Add(New ParameterValuesDataTable(ds.Tables("ParameterValues")))
            End If
            If (Not (ds.Tables("TransactionHistory")) Is Nothing) Then
                MyBase.Tables.Add(New TransactionHistoryDataTable(ds.Tables("TransactionHistory")))
            End If
            If (Not (ds.Tables("TransactionDetails")) Is Nothing) Then
                MyBase.Tables.Add(New TransactionDetailsDataTable(ds.Tables("TransactionDetails")))
            End If
            If (Not (ds.Tables("TransactionSummary")) Is Nothing) Then
                MyBase.Tables.Add(New TransactionSummaryDataTable(ds.Tables("TransactionSummary")))
            End If
            If (Not (ds.Tables("TransactionHistoryDetails")) Is Nothing) Then
                MyBase.Tables.Add(New TransactionHistoryDetailsDataTable(ds.Tables("TransactionHistoryDetails")))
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
    Friend Overloads Sub InitVars(initTable As Boolean)
        Me.tableParameterValues = CType(MyBase.Tables("ParameterValues"),ParameterValuesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableParameterValues) Is Nothing) Then
                Me.tableParameterValues.InitVars
            End If
        End If
        Me.tableTransactionHistory = CType(MyBase.Tables("TransactionHistory"),TransactionHistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTransactionHistory) Is Nothing) Then
                Me.tableTransactionHistory.InitVars
            End If
        End If
        Me.tableTransactionDetails = CType(MyBase.Tables("TransactionDetails"),TransactionDetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTransactionDetails) Is Nothing) Then
                Me.tableTransactionDetails.InitVars
            End If
        End If
        Me.tableTransactionSummary = CType(MyBase.Tables("TransactionSummary"),TransactionSummaryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTransactionSummary) Is Nothing) Then
                Me.tableTransactionSummary.InitVars
            End If
        End If
        Me.tableTransactionHistoryDetails = CType(MyBase.Tables("TransactionHistoryDetails"),TransactionHistoryDetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTransactionHistoryDetails) Is Nothing) Then
                Me.tableTransactionHistoryDetails.InitVars
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsEBTTransactionHistory"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsEBTTransactionHistory.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableParameterValues = New ParameterValuesDataTable
        MyBase.Tables.Add(Me.tableParameterValues)
        Me.tableTransactionHistory = New TransactionHistoryDataTable
        MyBase.Tables.Add(Me.tableTransactionHistory)
        Me.tableTransactionDetails = New TransactionDetailsDataTable
        MyBase.Tables.Add(Me.tableTransactionDetails)
        Me.tableTransactionSummary = New TransactionSummaryDataTable
        MyBase.Tables.Add(Me.tableTransactionSummary)
        Me.tableTransactionHistoryDetails = New TransactionHistoryDetailsDataTable
        MyBase.Tables.Add(Me.tableTransactionHistoryDetails)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeParameterValues() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTransactionHistory() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTransactionDetails() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTransactionSummary() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTransactionHistoryDetails() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(sender As Object, e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsEBTTransactionHistory = New dsEBTTransactionHistory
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
    Public Delegate Sub ParameterValuesRowChangeEventHandler(sender As Object, e As ParameterValuesRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub TransactionHistoryRowChangeEventHandler(sender As Object, e As TransactionHistoryRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub TransactionDetailsRowChangeEventHandler(sender As Object, e As TransactionDetailsRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub TransactionSummaryRowChangeEventHandler(sender As Object, e As TransactionSummaryRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub TransactionHistoryDetailsRowChangeEventHandler(sender As Object, e As TransactionHistoryDetailsRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ParameterValuesDataTable
        Inherits Global.System.Data.TypedTableBase(Of ParameterValuesRow)

        Private columnParameterName As Global.System.Data.DataColumn

        Private columnParameterValue As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ParameterValues"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(table As Global.System.Data.DataTable)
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
        Protected Sub New(info As Global.System.Runtime.Serialization.SerializationInfo, context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParameterNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParameterName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParameterValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParameterValue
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
        Public Default ReadOnly Property Item(index As Integer) As ParameterValuesRow
            Get
                Return CType(Me.Rows(index),ParameterValuesRow)
            End Get
        End Property

        Public Event ParameterValuesRowChanging As ParameterValuesRowChangeEventHandler

        Public Event ParameterValuesRowChanged As ParameterValuesRowChangeEventHandler

        Public Event ParameterValuesRowDeleting As ParameterValuesRowChangeEventHandler

        Public Event ParameterValuesRowDeleted As ParameterValuesRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddParameterValuesRow(row As ParameterValuesRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddParameterValuesRow(ParameterName As String, ParameterValue As String) As ParameterValuesRow
            Dim rowParameterValuesRow As ParameterValuesRow = CType(Me.NewRow,ParameterValuesRow)
            Dim columnValuesArray() As Object = New Object() {ParameterName, ParameterValue}
            rowParameterValuesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowParameterValuesRow)
            Return rowParameterValuesRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ParameterValuesDataTable = CType(MyBase.Clone,ParameterValuesDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ParameterValuesDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnParameterName = MyBase.Columns("ParameterName")
            Me.columnParameterValue = MyBase.Columns("ParameterValue")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnParameterName = New Global.System.Data.DataColumn("ParameterName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParameterName)
            Me.columnParameterValue = New Global.System.Data.DataColumn("ParameterValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParameterValue)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewParameterValuesRow() As ParameterValuesRow
            Return CType(Me.NewRow,ParameterValuesRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ParameterValuesRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ParameterValuesRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ParameterValuesRowChangedEvent) Is Nothing) Then
                RaiseEvent ParameterValuesRowChanged(Me, New ParameterValuesRowChangeEvent(CType(e.Row,ParameterValuesRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ParameterValuesRowChangingEvent) Is Nothing) Then
                RaiseEvent ParameterValuesRowChanging(Me, New ParameterValuesRowChangeEvent(CType(e.Row,ParameterValuesRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ParameterValuesRowDeletedEvent) Is Nothing) Then
                RaiseEvent ParameterValuesRowDeleted(Me, New ParameterValuesRowChangeEvent(CType(e.Row,ParameterValuesRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ParameterValuesRowDeletingEvent) Is Nothing) Then
                RaiseEvent ParameterValuesRowDeleting(Me, New ParameterValuesRowChangeEvent(CType(e.Row,ParameterValuesRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveParameterValuesRow(row As ParameterValuesRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsEBTTransactionHistory = New dsEBTTransactionHistory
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
            attribute2.FixedValue = "ParameterValuesDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransactionHistoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of TransactionHistoryRow)

        Private columnTransactionCode As Global.System.Data.DataColumn

        Private columnTransactionDate As Global.System.Data.DataColumn

        Private columnTransactionTime As Global.System.Data.DataColumn

        Private columnResponseCode As Global.System.Data.DataColumn

        Private columnIssuanceNumber As Global.System.Data.DataColumn

        Private columnCategory As Global.System.Data.DataColumn

        Private columnSubCategory As Global.System.Data.DataColumn

        Private columnQuantity As Global.System.Data.DataColumn

        Private columnTransactionDescription As Global.System.Data.DataColumn

        Private columnIsRedemption As Global.System.Data.DataColumn

        Private columnUpcInd As Global.System.Data.DataColumn

        Private columnUpcCd As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TransactionHistory"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(table As Global.System.Data.DataTable)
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
        Protected Sub New(info As Global.System.Runtime.Serialization.SerializationInfo, context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionTime
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ResponseCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResponseCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuanceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuanceNumber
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDescription
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsRedemptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsRedemption
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpcIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpcInd
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpcCdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpcCd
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
        Public Default ReadOnly Property Item(index As Integer) As TransactionHistoryRow
            Get
                Return CType(Me.Rows(index),TransactionHistoryRow)
            End Get
        End Property

        Public Event TransactionHistoryRowChanging As TransactionHistoryRowChangeEventHandler

        Public Event TransactionHistoryRowChanged As TransactionHistoryRowChangeEventHandler

        Public Event TransactionHistoryRowDeleting As TransactionHistoryRowChangeEventHandler

        Public Event TransactionHistoryRowDeleted As TransactionHistoryRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTransactionHistoryRow(row As TransactionHistoryRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTransactionHistoryRow(TransactionCode As String, TransactionDate As String, TransactionTime As String, ResponseCode As String, IssuanceNumber As String, Category As String, SubCategory As String, Quantity As String, TransactionDescription As String, IsRedemption As Boolean, UpcInd As String, UpcCd As String) As TransactionHistoryRow
            Dim rowTransactionHistoryRow As TransactionHistoryRow = CType(Me.NewRow,TransactionHistoryRow)
            Dim columnValuesArray() As Object = New Object() {TransactionCode, TransactionDate, TransactionTime, ResponseCode, IssuanceNumber, Category, SubCategory, Quantity, TransactionDescription, IsRedemption, UpcInd, UpcCd}
            rowTransactionHistoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTransactionHistoryRow)
            Return rowTransactionHistoryRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TransactionHistoryDataTable = CType(MyBase.Clone,TransactionHistoryDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TransactionHistoryDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTransactionCode = MyBase.Columns("TransactionCode")
            Me.columnTransactionDate = MyBase.Columns("TransactionDate")
            Me.columnTransactionTime = MyBase.Columns("TransactionTime")
            Me.columnResponseCode = MyBase.Columns("ResponseCode")
            Me.columnIssuanceNumber = MyBase.Columns("IssuanceNumber")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnSubCategory = MyBase.Columns("SubCategory")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnTransactionDescription = MyBase.Columns("TransactionDescription")
            Me.columnIsRedemption = MyBase.Columns("IsRedemption")
            Me.columnUpcInd = MyBase.Columns("UpcInd")
            Me.columnUpcCd = MyBase.Columns("UpcCd")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTransactionCode = New Global.System.Data.DataColumn("TransactionCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionCode)
            Me.columnTransactionDate = New Global.System.Data.DataColumn("TransactionDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionDate)
            Me.columnTransactionTime = New Global.System.Data.DataColumn("TransactionTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionTime)
            Me.columnResponseCode = New Global.System.Data.DataColumn("ResponseCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResponseCode)
            Me.columnIssuanceNumber = New Global.System.Data.DataColumn("IssuanceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuanceNumber)
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnSubCategory = New Global.System.Data.DataColumn("SubCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubCategory)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnTransactionDescription = New Global.System.Data.DataColumn("TransactionDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionDescription)
            Me.columnIsRedemption = New Global.System.Data.DataColumn("IsRedemption", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsRedemption)
            Me.columnUpcInd = New Global.System.Data.DataColumn("UpcInd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpcInd)
            Me.columnUpcCd = New Global.System.Data.DataColumn("UpcCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpcCd)
            Me.columnTransactionCode.Caption = "Transaction Code"
            Me.columnTransactionDate.Caption = "Transaction Date"
            Me.columnTransactionTime.Caption = "Transaction Time"
            Me.columnResponseCode.Caption = "Response Code"
            Me.columnIssuanceNumber.Caption = "Issuance Number"
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTransactionHistoryRow() As TransactionHistoryRow
            Return CType(Me.NewRow,TransactionHistoryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TransactionHistoryRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TransactionHistoryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TransactionHistoryRowChangedEvent) Is Nothing) Then
                RaiseEvent TransactionHistoryRowChanged(Me, New TransactionHistoryRowChangeEvent(CType(e.Row,TransactionHistoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TransactionHistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent TransactionHistoryRowChanging(Me, New TransactionHistoryRowChangeEvent(CType(e.Row,TransactionHistoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TransactionHistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent TransactionHistoryRowDeleted(Me, New TransactionHistoryRowChangeEvent(CType(e.Row,TransactionHistoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TransactionHistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent TransactionHistoryRowDeleting(Me, New TransactionHistoryRowChangeEvent(CType(e.Row,TransactionHistoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTransactionHistoryRow(row As TransactionHistoryRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsEBTTransactionHistory = New dsEBTTransactionHistory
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
            attribute2.FixedValue = "TransactionHistoryDataTable"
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

		Private Sub TransactionHistoryDataTable_TransactionHistoryRowChanging(sender As System.Object, e As TransactionHistoryRowChangeEvent) Handles Me.TransactionHistoryRowChanging

		End Sub
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransactionDetailsDataTable
        Inherits Global.System.Data.TypedTableBase(Of TransactionDetailsRow)

        Private columnCategoryDescription As Global.System.Data.DataColumn

        Private columnSubCategoryDescription As Global.System.Data.DataColumn

        Private columnQuantityDescription As Global.System.Data.DataColumn

        Private columnUpcCd As Global.System.Data.DataColumn

        Private columnUpcDesc As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TransactionDetails"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(table As Global.System.Data.DataTable)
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
        Protected Sub New(info As Global.System.Runtime.Serialization.SerializationInfo, context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategoryDescription
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubCategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubCategoryDescription
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuantityDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantityDescription
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpcCdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpcCd
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpcDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpcDesc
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
        Public Default ReadOnly Property Item(index As Integer) As TransactionDetailsRow
            Get
                Return CType(Me.Rows(index),TransactionDetailsRow)
            End Get
        End Property

        Public Event TransactionDetailsRowChanging As TransactionDetailsRowChangeEventHandler

        Public Event TransactionDetailsRowChanged As TransactionDetailsRowChangeEventHandler

        Public Event TransactionDetailsRowDeleting As TransactionDetailsRowChangeEventHandler

        Public Event TransactionDetailsRowDeleted As TransactionDetailsRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTransactionDetailsRow(row As TransactionDetailsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTransactionDetailsRow(CategoryDescription As String, SubCategoryDescription As String, QuantityDescription As String, UpcCd As String, UpcDesc As String) As TransactionDetailsRow
            Dim rowTransactionDetailsRow As TransactionDetailsRow = CType(Me.NewRow,TransactionDetailsRow)
            Dim columnValuesArray() As Object = New Object() {CategoryDescription, SubCategoryDescription, QuantityDescription, UpcCd, UpcDesc}
            rowTransactionDetailsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTransactionDetailsRow)
            Return rowTransactionDetailsRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TransactionDetailsDataTable = CType(MyBase.Clone,TransactionDetailsDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TransactionDetailsDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCategoryDescription = MyBase.Columns("CategoryDescription")
            Me.columnSubCategoryDescription = MyBase.Columns("SubCategoryDescription")
            Me.columnQuantityDescription = MyBase.Columns("QuantityDescription")
            Me.columnUpcCd = MyBase.Columns("UpcCd")
            Me.columnUpcDesc = MyBase.Columns("UpcDesc")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCategoryDescription = New Global.System.Data.DataColumn("CategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryDescription)
            Me.columnSubCategoryDescription = New Global.System.Data.DataColumn("SubCategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubCategoryDescription)
            Me.columnQuantityDescription = New Global.System.Data.DataColumn("QuantityDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantityDescription)
            Me.columnUpcCd = New Global.System.Data.DataColumn("UpcCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpcCd)
            Me.columnUpcDesc = New Global.System.Data.DataColumn("UpcDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpcDesc)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTransactionDetailsRow() As TransactionDetailsRow
            Return CType(Me.NewRow,TransactionDetailsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TransactionDetailsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TransactionDetailsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TransactionDetailsRowChangedEvent) Is Nothing) Then
                RaiseEvent TransactionDetailsRowChanged(Me, New TransactionDetailsRowChangeEvent(CType(e.Row,TransactionDetailsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TransactionDetailsRowChangingEvent) Is Nothing) Then
                RaiseEvent TransactionDetailsRowChanging(Me, New TransactionDetailsRowChangeEvent(CType(e.Row,TransactionDetailsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TransactionDetailsRowDeletedEvent) Is Nothing) Then
                RaiseEvent TransactionDetailsRowDeleted(Me, New TransactionDetailsRowChangeEvent(CType(e.Row,TransactionDetailsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TransactionDetailsRowDeletingEvent) Is Nothing) Then
                RaiseEvent TransactionDetailsRowDeleting(Me, New TransactionDetailsRowChangeEvent(CType(e.Row,TransactionDetailsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTransactionDetailsRow(row As TransactionDetailsRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsEBTTransactionHistory = New dsEBTTransactionHistory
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
            attribute2.FixedValue = "TransactionDetailsDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransactionSummaryDataTable
        Inherits Global.System.Data.TypedTableBase(Of TransactionSummaryRow)

        Private columnTransactionDate As Global.System.Data.DataColumn

        Private columnTransactionTime As Global.System.Data.DataColumn

        Private columnTransactionDescription As Global.System.Data.DataColumn

        Private columnTransactionCode As Global.System.Data.DataColumn

        Private columnIssuanceNumber As Global.System.Data.DataColumn

        Private columnIsRedemption As Global.System.Data.DataColumn

        Private columnBenefitDates As Global.System.Data.DataColumn

        Private columnParticipantFirstName As Global.System.Data.DataColumn

        Private columnParticipantMiddleInitial As Global.System.Data.DataColumn

        Private columnParticipantLastName As Global.System.Data.DataColumn

        Private columnParticipantStateWicId As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TransactionSummary"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(table As Global.System.Data.DataTable)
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
        Protected Sub New(info As Global.System.Runtime.Serialization.SerializationInfo, context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionTime
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDescription
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionCode
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuanceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuanceNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsRedemptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsRedemption
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BenefitDatesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitDates
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParticipantFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParticipantFirstName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParticipantMiddleInitialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParticipantMiddleInitial
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParticipantLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParticipantLastName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParticipantStateWicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParticipantStateWicId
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
        Public Default ReadOnly Property Item(index As Integer) As TransactionSummaryRow
            Get
                Return CType(Me.Rows(index),TransactionSummaryRow)
            End Get
        End Property

        Public Event TransactionSummaryRowChanging As TransactionSummaryRowChangeEventHandler

        Public Event TransactionSummaryRowChanged As TransactionSummaryRowChangeEventHandler

        Public Event TransactionSummaryRowDeleting As TransactionSummaryRowChangeEventHandler

        Public Event TransactionSummaryRowDeleted As TransactionSummaryRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTransactionSummaryRow(row As TransactionSummaryRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTransactionSummaryRow(TransactionDate As String, TransactionTime As String, TransactionDescription As String, TransactionCode As String, IssuanceNumber As String, IsRedemption As Boolean, BenefitDates As String, ParticipantFirstName As String, ParticipantMiddleInitial As String, ParticipantLastName As String, ParticipantStateWicId As String) As TransactionSummaryRow
            Dim rowTransactionSummaryRow As TransactionSummaryRow = CType(Me.NewRow,TransactionSummaryRow)
            Dim columnValuesArray() As Object = New Object() {TransactionDate, TransactionTime, TransactionDescription, TransactionCode, IssuanceNumber, IsRedemption, BenefitDates, ParticipantFirstName, ParticipantMiddleInitial, ParticipantLastName, ParticipantStateWicId}
            rowTransactionSummaryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTransactionSummaryRow)
            Return rowTransactionSummaryRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TransactionSummaryDataTable = CType(MyBase.Clone,TransactionSummaryDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TransactionSummaryDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTransactionDate = MyBase.Columns("TransactionDate")
            Me.columnTransactionTime = MyBase.Columns("TransactionTime")
            Me.columnTransactionDescription = MyBase.Columns("TransactionDescription")
            Me.columnTransactionCode = MyBase.Columns("TransactionCode")
            Me.columnIssuanceNumber = MyBase.Columns("IssuanceNumber")
            Me.columnIsRedemption = MyBase.Columns("IsRedemption")
            Me.columnBenefitDates = MyBase.Columns("BenefitDates")
            Me.columnParticipantFirstName = MyBase.Columns("ParticipantFirstName")
            Me.columnParticipantMiddleInitial = MyBase.Columns("ParticipantMiddleInitial")
            Me.columnParticipantLastName = MyBase.Columns("ParticipantLastName")
            Me.columnParticipantStateWicId = MyBase.Columns("ParticipantStateWicId")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTransactionDate = New Global.System.Data.DataColumn("TransactionDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionDate)
            Me.columnTransactionTime = New Global.System.Data.DataColumn("TransactionTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionTime)
            Me.columnTransactionDescription = New Global.System.Data.DataColumn("TransactionDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionDescription)
            Me.columnTransactionCode = New Global.System.Data.DataColumn("TransactionCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionCode)
            Me.columnIssuanceNumber = New Global.System.Data.DataColumn("IssuanceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuanceNumber)
            Me.columnIsRedemption = New Global.System.Data.DataColumn("IsRedemption", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsRedemption)
            Me.columnBenefitDates = New Global.System.Data.DataColumn("BenefitDates", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefitDates)
            Me.columnParticipantFirstName = New Global.System.Data.DataColumn("ParticipantFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParticipantFirstName)
            Me.columnParticipantMiddleInitial = New Global.System.Data.DataColumn("ParticipantMiddleInitial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParticipantMiddleInitial)
            Me.columnParticipantLastName = New Global.System.Data.DataColumn("ParticipantLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParticipantLastName)
            Me.columnParticipantStateWicId = New Global.System.Data.DataColumn("ParticipantStateWicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParticipantStateWicId)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTransactionSummaryRow() As TransactionSummaryRow
            Return CType(Me.NewRow,TransactionSummaryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TransactionSummaryRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TransactionSummaryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TransactionSummaryRowChangedEvent) Is Nothing) Then
                RaiseEvent TransactionSummaryRowChanged(Me, New TransactionSummaryRowChangeEvent(CType(e.Row,TransactionSummaryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TransactionSummaryRowChangingEvent) Is Nothing) Then
                RaiseEvent TransactionSummaryRowChanging(Me, New TransactionSummaryRowChangeEvent(CType(e.Row,TransactionSummaryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TransactionSummaryRowDeletedEvent) Is Nothing) Then
                RaiseEvent TransactionSummaryRowDeleted(Me, New TransactionSummaryRowChangeEvent(CType(e.Row,TransactionSummaryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TransactionSummaryRowDeletingEvent) Is Nothing) Then
                RaiseEvent TransactionSummaryRowDeleting(Me, New TransactionSummaryRowChangeEvent(CType(e.Row,TransactionSummaryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTransactionSummaryRow(row As TransactionSummaryRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsEBTTransactionHistory = New dsEBTTransactionHistory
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
            attribute2.FixedValue = "TransactionSummaryDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransactionHistoryDetailsDataTable
        Inherits Global.System.Data.TypedTableBase(Of TransactionHistoryDetailsRow)

        Private columnPFDTU As Global.System.Data.DataColumn

        Private columnFDTU As Global.System.Data.DataColumn

        Private columnLDTU As Global.System.Data.DataColumn

        Private columnIssuerFirstName As Global.System.Data.DataColumn

        Private columnIssuerLastName As Global.System.Data.DataColumn

        Private columnIssuanceNumber As Global.System.Data.DataColumn

        Private columnParticipantFirstName As Global.System.Data.DataColumn

        Private columnParticipantMiddleInitial As Global.System.Data.DataColumn

        Private columnParticipantLastName As Global.System.Data.DataColumn

        Private columnParticipantStateWicId As Global.System.Data.DataColumn

        Private columnVoidUserFirstName As Global.System.Data.DataColumn

        Private columnVoidUserLastName As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TransactionHistoryDetails"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(table As Global.System.Data.DataTable)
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
        Protected Sub New(info As Global.System.Runtime.Serialization.SerializationInfo, context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PFDTUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPFDTU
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
        Public ReadOnly Property IssuerFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuerFirstName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuerLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuerLastName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuanceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuanceNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParticipantFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParticipantFirstName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParticipantMiddleInitialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParticipantMiddleInitial
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParticipantLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParticipantLastName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParticipantStateWicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParticipantStateWicId
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VoidUserFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoidUserFirstName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VoidUserLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoidUserLastName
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
        Public Default ReadOnly Property Item(index As Integer) As TransactionHistoryDetailsRow
            Get
                Return CType(Me.Rows(index),TransactionHistoryDetailsRow)
            End Get
        End Property

        Public Event TransactionHistoryDetailsRowChanging As TransactionHistoryDetailsRowChangeEventHandler

        Public Event TransactionHistoryDetailsRowChanged As TransactionHistoryDetailsRowChangeEventHandler

        Public Event TransactionHistoryDetailsRowDeleting As TransactionHistoryDetailsRowChangeEventHandler

        Public Event TransactionHistoryDetailsRowDeleted As TransactionHistoryDetailsRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTransactionHistoryDetailsRow(row As TransactionHistoryDetailsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTransactionHistoryDetailsRow(PFDTU As Date, FDTU As Date, LDTU As Date, IssuerFirstName As String, IssuerLastName As String, IssuanceNumber As String, ParticipantFirstName As String, ParticipantMiddleInitial As String, ParticipantLastName As String, ParticipantStateWicId As String, VoidUserFirstName As String, VoidUserLastName As String) As TransactionHistoryDetailsRow
            Dim rowTransactionHistoryDetailsRow As TransactionHistoryDetailsRow = CType(Me.NewRow,TransactionHistoryDetailsRow)
            Dim columnValuesArray() As Object = New Object() {PFDTU, FDTU, LDTU, IssuerFirstName, IssuerLastName, IssuanceNumber, ParticipantFirstName, ParticipantMiddleInitial, ParticipantLastName, ParticipantStateWicId, VoidUserFirstName, VoidUserLastName}
            rowTransactionHistoryDetailsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTransactionHistoryDetailsRow)
            Return rowTransactionHistoryDetailsRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TransactionHistoryDetailsDataTable = CType(MyBase.Clone,TransactionHistoryDetailsDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TransactionHistoryDetailsDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPFDTU = MyBase.Columns("PFDTU")
            Me.columnFDTU = MyBase.Columns("FDTU")
            Me.columnLDTU = MyBase.Columns("LDTU")
            Me.columnIssuerFirstName = MyBase.Columns("IssuerFirstName")
            Me.columnIssuerLastName = MyBase.Columns("IssuerLastName")
            Me.columnIssuanceNumber = MyBase.Columns("IssuanceNumber")
            Me.columnParticipantFirstName = MyBase.Columns("ParticipantFirstName")
            Me.columnParticipantMiddleInitial = MyBase.Columns("ParticipantMiddleInitial")
            Me.columnParticipantLastName = MyBase.Columns("ParticipantLastName")
            Me.columnParticipantStateWicId = MyBase.Columns("ParticipantStateWicId")
            Me.columnVoidUserFirstName = MyBase.Columns("VoidUserFirstName")
            Me.columnVoidUserLastName = MyBase.Columns("VoidUserLastName")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPFDTU = New Global.System.Data.DataColumn("PFDTU", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPFDTU)
            Me.columnFDTU = New Global.System.Data.DataColumn("FDTU", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU)
            Me.columnLDTU = New Global.System.Data.DataColumn("LDTU", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU)
            Me.columnIssuerFirstName = New Global.System.Data.DataColumn("IssuerFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuerFirstName)
            Me.columnIssuerLastName = New Global.System.Data.DataColumn("IssuerLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuerLastName)
            Me.columnIssuanceNumber = New Global.System.Data.DataColumn("IssuanceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuanceNumber)
            Me.columnParticipantFirstName = New Global.System.Data.DataColumn("ParticipantFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParticipantFirstName)
            Me.columnParticipantMiddleInitial = New Global.System.Data.DataColumn("ParticipantMiddleInitial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParticipantMiddleInitial)
            Me.columnParticipantLastName = New Global.System.Data.DataColumn("ParticipantLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParticipantLastName)
            Me.columnParticipantStateWicId = New Global.System.Data.DataColumn("ParticipantStateWicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParticipantStateWicId)
            Me.columnVoidUserFirstName = New Global.System.Data.DataColumn("VoidUserFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoidUserFirstName)
            Me.columnVoidUserLastName = New Global.System.Data.DataColumn("VoidUserLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoidUserLastName)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTransactionHistoryDetailsRow() As TransactionHistoryDetailsRow
            Return CType(Me.NewRow,TransactionHistoryDetailsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TransactionHistoryDetailsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TransactionHistoryDetailsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TransactionHistoryDetailsRowChangedEvent) Is Nothing) Then
                RaiseEvent TransactionHistoryDetailsRowChanged(Me, New TransactionHistoryDetailsRowChangeEvent(CType(e.Row,TransactionHistoryDetailsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TransactionHistoryDetailsRowChangingEvent) Is Nothing) Then
                RaiseEvent TransactionHistoryDetailsRowChanging(Me, New TransactionHistoryDetailsRowChangeEvent(CType(e.Row,TransactionHistoryDetailsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TransactionHistoryDetailsRowDeletedEvent) Is Nothing) Then
                RaiseEvent TransactionHistoryDetailsRowDeleted(Me, New TransactionHistoryDetailsRowChangeEvent(CType(e.Row,TransactionHistoryDetailsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TransactionHistoryDetailsRowDeletingEvent) Is Nothing) Then
                RaiseEvent TransactionHistoryDetailsRowDeleting(Me, New TransactionHistoryDetailsRowChangeEvent(CType(e.Row,TransactionHistoryDetailsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTransactionHistoryDetailsRow(row As TransactionHistoryDetailsRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsEBTTransactionHistory = New dsEBTTransactionHistory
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
            attribute2.FixedValue = "TransactionHistoryDetailsDataTable"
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
    Partial Public Class ParameterValuesRow
        Inherits Global.System.Data.DataRow

        Private tableParameterValues As ParameterValuesDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableParameterValues = CType(Me.Table,ParameterValuesDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParameterName() As String
            Get
                Try 
                    Return CType(Me(Me.tableParameterValues.ParameterNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParameterName' in table 'ParameterValues' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParameterValues.ParameterNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParameterValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableParameterValues.ParameterValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParameterValue' in table 'ParameterValues' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParameterValues.ParameterValueColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParameterNameNull() As Boolean
            Return Me.IsNull(Me.tableParameterValues.ParameterNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParameterNameNull()
            Me(Me.tableParameterValues.ParameterNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParameterValueNull() As Boolean
            Return Me.IsNull(Me.tableParameterValues.ParameterValueColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParameterValueNull()
            Me(Me.tableParameterValues.ParameterValueColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransactionHistoryRow
        Inherits Global.System.Data.DataRow

        Private tableTransactionHistory As TransactionHistoryDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTransactionHistory = CType(Me.Table,TransactionHistoryDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistory.TransactionCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionCode' in table 'TransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistory.TransactionCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistory.TransactionDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionDate' in table 'TransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistory.TransactionDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistory.TransactionTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionTime' in table 'TransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistory.TransactionTimeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ResponseCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistory.ResponseCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResponseCode' in table 'TransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistory.ResponseCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssuanceNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistory.IssuanceNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssuanceNumber' in table 'TransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistory.IssuanceNumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistory.CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category' in table 'TransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistory.CategoryColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubCategory() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistory.SubCategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubCategory' in table 'TransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistory.SubCategoryColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistory.QuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'TransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistory.QuantityColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistory.TransactionDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionDescription' in table 'TransactionHistory' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistory.TransactionDescriptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsRedemption() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistory.IsRedemptionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsRedemption' in table 'TransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistory.IsRedemptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpcInd() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistory.UpcIndColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpcInd' in table 'TransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistory.UpcIndColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpcCd() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistory.UpcCdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpcCd' in table 'TransactionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistory.UpcCdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionCodeNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistory.TransactionCodeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionCodeNull()
            Me(Me.tableTransactionHistory.TransactionCodeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionDateNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistory.TransactionDateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionDateNull()
            Me(Me.tableTransactionHistory.TransactionDateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionTimeNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistory.TransactionTimeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionTimeNull()
            Me(Me.tableTransactionHistory.TransactionTimeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsResponseCodeNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistory.ResponseCodeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetResponseCodeNull()
            Me(Me.tableTransactionHistory.ResponseCodeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuanceNumberNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistory.IssuanceNumberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuanceNumberNull()
            Me(Me.tableTransactionHistory.IssuanceNumberColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistory.CategoryColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryNull()
            Me(Me.tableTransactionHistory.CategoryColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubCategoryNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistory.SubCategoryColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubCategoryNull()
            Me(Me.tableTransactionHistory.SubCategoryColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistory.QuantityColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuantityNull()
            Me(Me.tableTransactionHistory.QuantityColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistory.TransactionDescriptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionDescriptionNull()
            Me(Me.tableTransactionHistory.TransactionDescriptionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsRedemptionNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistory.IsRedemptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsRedemptionNull()
            Me(Me.tableTransactionHistory.IsRedemptionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpcIndNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistory.UpcIndColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpcIndNull()
            Me(Me.tableTransactionHistory.UpcIndColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpcCdNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistory.UpcCdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpcCdNull()
            Me(Me.tableTransactionHistory.UpcCdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function GetSummaryKeyHash() As Integer
            Dim hashString As String = Me.TransactionCode & "|" &
                                       Me.TransactionDate & "|" &
                                       Me.TransactionTime & "|" &
                                       Me.TransactionDescription & "|" &
                                       Me.IssuanceNumber & "|" &
                                       Me.IsRedemption.ToString

            Return hashString.GetHashCode

        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransactionDetailsRow
        Inherits Global.System.Data.DataRow

        Private tableTransactionDetails As TransactionDetailsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTransactionDetails = CType(Me.Table,TransactionDetailsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionDetails.CategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CategoryDescription' in table 'TransactionDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetails.CategoryDescriptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubCategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionDetails.SubCategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubCategoryDescription' in table 'TransactionDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetails.SubCategoryDescriptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QuantityDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionDetails.QuantityDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QuantityDescription' in table 'TransactionDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetails.QuantityDescriptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpcCd() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionDetails.UpcCdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpcCd' in table 'TransactionDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetails.UpcCdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpcDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionDetails.UpcDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpcDesc' in table 'TransactionDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionDetails.UpcDescColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableTransactionDetails.CategoryDescriptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryDescriptionNull()
            Me(Me.tableTransactionDetails.CategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubCategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableTransactionDetails.SubCategoryDescriptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubCategoryDescriptionNull()
            Me(Me.tableTransactionDetails.SubCategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuantityDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableTransactionDetails.QuantityDescriptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuantityDescriptionNull()
            Me(Me.tableTransactionDetails.QuantityDescriptionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpcCdNull() As Boolean
            Return Me.IsNull(Me.tableTransactionDetails.UpcCdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpcCdNull()
            Me(Me.tableTransactionDetails.UpcCdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpcDescNull() As Boolean
            Return Me.IsNull(Me.tableTransactionDetails.UpcDescColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpcDescNull()
            Me(Me.tableTransactionDetails.UpcDescColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransactionSummaryRow
        Inherits Global.System.Data.DataRow

        Private tableTransactionSummary As TransactionSummaryDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTransactionSummary = CType(Me.Table,TransactionSummaryDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionSummary.TransactionDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionDate' in table 'TransactionSummary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionSummary.TransactionDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionSummary.TransactionTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionTime' in table 'TransactionSummary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionSummary.TransactionTimeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionSummary.TransactionDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionDescription' in table 'TransactionSummary' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionSummary.TransactionDescriptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionSummary.TransactionCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionCode' in table 'TransactionSummary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionSummary.TransactionCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssuanceNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionSummary.IssuanceNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssuanceNumber' in table 'TransactionSummary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionSummary.IssuanceNumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsRedemption() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTransactionSummary.IsRedemptionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsRedemption' in table 'TransactionSummary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionSummary.IsRedemptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BenefitDates() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionSummary.BenefitDatesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BenefitDates' in table 'TransactionSummary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionSummary.BenefitDatesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParticipantFirstName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionSummary.ParticipantFirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParticipantFirstName' in table 'TransactionSummary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionSummary.ParticipantFirstNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParticipantMiddleInitial() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionSummary.ParticipantMiddleInitialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParticipantMiddleInitial' in table 'TransactionSummary' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionSummary.ParticipantMiddleInitialColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParticipantLastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionSummary.ParticipantLastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParticipantLastName' in table 'TransactionSummary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionSummary.ParticipantLastNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParticipantStateWicId() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionSummary.ParticipantStateWicIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParticipantStateWicId' in table 'TransactionSummary' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionSummary.ParticipantStateWicIdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionDateNull() As Boolean
            Return Me.IsNull(Me.tableTransactionSummary.TransactionDateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionDateNull()
            Me(Me.tableTransactionSummary.TransactionDateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionTimeNull() As Boolean
            Return Me.IsNull(Me.tableTransactionSummary.TransactionTimeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionTimeNull()
            Me(Me.tableTransactionSummary.TransactionTimeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableTransactionSummary.TransactionDescriptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionDescriptionNull()
            Me(Me.tableTransactionSummary.TransactionDescriptionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionCodeNull() As Boolean
            Return Me.IsNull(Me.tableTransactionSummary.TransactionCodeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionCodeNull()
            Me(Me.tableTransactionSummary.TransactionCodeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuanceNumberNull() As Boolean
            Return Me.IsNull(Me.tableTransactionSummary.IssuanceNumberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuanceNumberNull()
            Me(Me.tableTransactionSummary.IssuanceNumberColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsRedemptionNull() As Boolean
            Return Me.IsNull(Me.tableTransactionSummary.IsRedemptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsRedemptionNull()
            Me(Me.tableTransactionSummary.IsRedemptionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBenefitDatesNull() As Boolean
            Return Me.IsNull(Me.tableTransactionSummary.BenefitDatesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBenefitDatesNull()
            Me(Me.tableTransactionSummary.BenefitDatesColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParticipantFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableTransactionSummary.ParticipantFirstNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParticipantFirstNameNull()
            Me(Me.tableTransactionSummary.ParticipantFirstNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParticipantMiddleInitialNull() As Boolean
            Return Me.IsNull(Me.tableTransactionSummary.ParticipantMiddleInitialColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParticipantMiddleInitialNull()
            Me(Me.tableTransactionSummary.ParticipantMiddleInitialColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParticipantLastNameNull() As Boolean
            Return Me.IsNull(Me.tableTransactionSummary.ParticipantLastNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParticipantLastNameNull()
            Me(Me.tableTransactionSummary.ParticipantLastNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParticipantStateWicIdNull() As Boolean
            Return Me.IsNull(Me.tableTransactionSummary.ParticipantStateWicIdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParticipantStateWicIdNull()
            Me(Me.tableTransactionSummary.ParticipantStateWicIdColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function GetTransactionDescription() As String
            Return "" & Me.TransactionDate & " " & Me.TransactionTime & " " & Me.TransactionDescription & ""
        End Function

        Public Sub LoadFromTransactionHistoryRow(ByVal TransactionHistRow As TransactionHistoryRow,
                                                 ByVal TransactionHistDetailRow As TransactionHistoryDetailsRow)
            TransactionTime = TransactionHistRow.TransactionTime
            TransactionDate = TransactionHistRow.TransactionDate
            TransactionCode = TransactionHistRow.TransactionCode
            TransactionDescription = TransactionHistRow.TransactionDescription
            IssuanceNumber = TransactionHistRow.IssuanceNumber
            IsRedemption = TransactionHistRow.IsRedemption

            If Not TransactionHistDetailRow Is Nothing Then
                With Me
                    .BenefitDates =
                    String.Format("{0:MM/dd/yyyy} - {1:MM/dd/yyyy}",
                                  If(TransactionHistDetailRow.IsPFDTUNull(),
                                     If(TransactionHistDetailRow.IsFDTUNull(),
                                        Date.MinValue,
                                        TransactionHistDetailRow.FDTU),
                                     TransactionHistDetailRow.PFDTU),
                                  If(TransactionHistDetailRow.IsLDTUNull(),
                                     Date.MinValue,
                                     TransactionHistDetailRow.LDTU))
                    
                    If Not TransactionHistDetailRow.IsParticipantFirstNameNull() Then
                        ParticipantFirstName = TransactionHistDetailRow.ParticipantFirstName
                    End If

                    If Not TransactionHistDetailRow.IsParticipantMiddleInitialNull() Then
                        ParticipantMiddleInitial = TransactionHistDetailRow.ParticipantMiddleInitial
                    End If

                    If Not TransactionHistDetailRow.IsParticipantLastNameNull() Then
                        ParticipantLastName = TransactionHistDetailRow.ParticipantLastName
                    End If

                    If Not TransactionHistDetailRow.IsParticipantStateWicIdNull() Then
                        ParticipantStateWicId = TransactionHistDetailRow.ParticipantStateWicId
                    End If
                End With

            Else
                ParticipantFirstName = "Information unavailable from the external EBT system."
                BenefitDates = "Unavailable"
            End If

        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TransactionHistoryDetailsRow
        Inherits Global.System.Data.DataRow

        Private tableTransactionHistoryDetails As TransactionHistoryDetailsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTransactionHistoryDetails = CType(Me.Table,TransactionHistoryDetailsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PFDTU() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistoryDetails.PFDTUColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PFDTU' in table 'TransactionHistoryDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistoryDetails.PFDTUColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistoryDetails.FDTUColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU' in table 'TransactionHistoryDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistoryDetails.FDTUColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistoryDetails.LDTUColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU' in table 'TransactionHistoryDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistoryDetails.LDTUColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssuerFirstName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistoryDetails.IssuerFirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssuerFirstName' in table 'TransactionHistoryDetails' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistoryDetails.IssuerFirstNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssuerLastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistoryDetails.IssuerLastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssuerLastName' in table 'TransactionHistoryDetails' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistoryDetails.IssuerLastNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssuanceNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistoryDetails.IssuanceNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssuanceNumber' in table 'TransactionHistoryDetails' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistoryDetails.IssuanceNumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParticipantFirstName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistoryDetails.ParticipantFirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParticipantFirstName' in table 'TransactionHistoryDetails' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistoryDetails.ParticipantFirstNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParticipantMiddleInitial() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistoryDetails.ParticipantMiddleInitialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParticipantMiddleInitial' in table 'TransactionHistoryDetails"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistoryDetails.ParticipantMiddleInitialColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParticipantLastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistoryDetails.ParticipantLastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParticipantLastName' in table 'TransactionHistoryDetails' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistoryDetails.ParticipantLastNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParticipantStateWicId() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistoryDetails.ParticipantStateWicIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParticipantStateWicId' in table 'TransactionHistoryDetails' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistoryDetails.ParticipantStateWicIdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoidUserFirstName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistoryDetails.VoidUserFirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoidUserFirstName' in table 'TransactionHistoryDetails' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistoryDetails.VoidUserFirstNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoidUserLastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransactionHistoryDetails.VoidUserLastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoidUserLastName' in table 'TransactionHistoryDetails' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransactionHistoryDetails.VoidUserLastNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPFDTUNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistoryDetails.PFDTUColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPFDTUNull()
            Me(Me.tableTransactionHistoryDetails.PFDTUColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTUNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistoryDetails.FDTUColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTUNull()
            Me(Me.tableTransactionHistoryDetails.FDTUColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTUNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistoryDetails.LDTUColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTUNull()
            Me(Me.tableTransactionHistoryDetails.LDTUColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuerFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistoryDetails.IssuerFirstNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuerFirstNameNull()
            Me(Me.tableTransactionHistoryDetails.IssuerFirstNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuerLastNameNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistoryDetails.IssuerLastNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuerLastNameNull()
            Me(Me.tableTransactionHistoryDetails.IssuerLastNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuanceNumberNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistoryDetails.IssuanceNumberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuanceNumberNull()
            Me(Me.tableTransactionHistoryDetails.IssuanceNumberColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParticipantFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistoryDetails.ParticipantFirstNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParticipantFirstNameNull()
            Me(Me.tableTransactionHistoryDetails.ParticipantFirstNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParticipantMiddleInitialNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistoryDetails.ParticipantMiddleInitialColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParticipantMiddleInitialNull()
            Me(Me.tableTransactionHistoryDetails.ParticipantMiddleInitialColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParticipantLastNameNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistoryDetails.ParticipantLastNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParticipantLastNameNull()
            Me(Me.tableTransactionHistoryDetails.ParticipantLastNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParticipantStateWicIdNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistoryDetails.ParticipantStateWicIdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParticipantStateWicIdNull()
            Me(Me.tableTransactionHistoryDetails.ParticipantStateWicIdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoidUserFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistoryDetails.VoidUserFirstNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoidUserFirstNameNull()
            Me(Me.tableTransactionHistoryDetails.VoidUserFirstNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoidUserLastNameNull() As Boolean
            Return Me.IsNull(Me.tableTransactionHistoryDetails.VoidUserLastNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoidUserLastNameNull()
            Me(Me.tableTransactionHistoryDetails.VoidUserLastNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ParameterValuesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ParameterValuesRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(row As ParameterValuesRow, action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ParameterValuesRow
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
    Public Class TransactionHistoryRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TransactionHistoryRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(row As TransactionHistoryRow, action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TransactionHistoryRow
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
    Public Class TransactionDetailsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TransactionDetailsRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(row As TransactionDetailsRow, action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TransactionDetailsRow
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
    Public Class TransactionSummaryRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TransactionSummaryRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(row As TransactionSummaryRow, action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TransactionSummaryRow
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
    Public Class TransactionHistoryDetailsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TransactionHistoryDetailsRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(row As TransactionHistoryDetailsRow, action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TransactionHistoryDetailsRow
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
