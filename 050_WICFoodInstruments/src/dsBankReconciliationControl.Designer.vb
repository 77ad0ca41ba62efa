Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsBankReconciliationControl"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsBankReconciliationControl
    Inherits Global.System.Data.DataSet
    
    Private tableBankReconciliationControl As BankReconciliationControlDataTable
    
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
            If (Not (ds.Tables("BankReconciliationControl")) Is Nothing) Then
                MyBase.Tables.Add(New BankReconciliationControlDataTable(ds.Tables("BankReconciliationControl")))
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
    Public ReadOnly Property BankReconciliationControl() As BankReconciliationControlDataTable
        Get
            Return Me.tableBankReconciliationControl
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
        Dim cln As dsBankReconciliationControl = CType(MyBase.Clone,dsBankReconciliationControl)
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
            If (Not (ds.Tables("BankReconciliationControl")) Is Nothing) Then
                MyBase.Tables.Add(New BankReconciliationControlDataTable(ds.Tables("BankReconciliationControl")))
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
        Me.tableBankReconciliationControl = CType(MyBase.Tables("BankReconciliationControl"),BankReconciliationControlDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBankReconciliationControl) Is Nothing) Then
                Me.tableBankReconciliationControl.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsBankReconciliationControl"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsBankReconciliationControl.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBankReconciliationControl = New BankReconciliationControlDataTable()
        MyBase.Tables.Add(Me.tableBankReconciliationControl)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBankReconciliationControl() As Boolean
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
        Dim ds As dsBankReconciliationControl = New dsBankReconciliationControl()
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
    
    Public Delegate Sub BankReconciliationControlRowChangeEventHandler(ByVal sender As Object, ByVal e As BankReconciliationControlRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BankReconciliationControlDataTable
        Inherits Global.System.Data.TypedTableBase(Of BankReconciliationControlRow)
        
        Private columnForDate As Global.System.Data.DataColumn
        
        Private columnPaidTotal As Global.System.Data.DataColumn
        
        Private columnPaidCount As Global.System.Data.DataColumn
        
        Private columnRejectedTotal As Global.System.Data.DataColumn
        
        Private columnRejectedCount As Global.System.Data.DataColumn
        
        Private columnPaidExceptionTotal As Global.System.Data.DataColumn
        
        Private columnPaidExceptionCount As Global.System.Data.DataColumn
        
        Private columnRejectedExceptionTotal As Global.System.Data.DataColumn
        
        Private columnRejectedExceptionCount As Global.System.Data.DataColumn
        
        Private columnBankPaidTotal As Global.System.Data.DataColumn
        
        Private columnBankPaidCount As Global.System.Data.DataColumn
        
        Private columnBankRejectedTotal As Global.System.Data.DataColumn
        
        Private columnBankRejectedCount As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BankReconciliationControl"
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
        Public ReadOnly Property ForDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnForDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaidTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaidTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaidCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaidCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RejectedTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRejectedTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RejectedCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRejectedCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaidExceptionTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaidExceptionTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaidExceptionCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaidExceptionCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RejectedExceptionTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRejectedExceptionTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RejectedExceptionCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRejectedExceptionCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BankPaidTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBankPaidTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BankPaidCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBankPaidCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BankRejectedTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBankRejectedTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BankRejectedCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBankRejectedCount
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BankReconciliationControlRow
            Get
                Return CType(Me.Rows(index),BankReconciliationControlRow)
            End Get
        End Property
        
        Public Event BankReconciliationControlRowChanging As BankReconciliationControlRowChangeEventHandler
        
        Public Event BankReconciliationControlRowChanged As BankReconciliationControlRowChangeEventHandler
        
        Public Event BankReconciliationControlRowDeleting As BankReconciliationControlRowChangeEventHandler
        
        Public Event BankReconciliationControlRowDeleted As BankReconciliationControlRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBankReconciliationControlRow(ByVal row As BankReconciliationControlRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBankReconciliationControlRow(ByVal ForDate As Date, ByVal PaidTotal As Double, ByVal PaidCount As Integer, ByVal RejectedTotal As Double, ByVal RejectedCount As Integer, ByVal PaidExceptionTotal As Double, ByVal PaidExceptionCount As Integer, ByVal RejectedExceptionTotal As Double, ByVal RejectedExceptionCount As Integer, ByVal BankPaidTotal As Double, ByVal BankPaidCount As Integer, ByVal BankRejectedTotal As Double, ByVal BankRejectedCount As Integer) As BankReconciliationControlRow
            Dim rowBankReconciliationControlRow As BankReconciliationControlRow = CType(Me.NewRow,BankReconciliationControlRow)
            Dim columnValuesArray() As Object = New Object() {ForDate, PaidTotal, PaidCount, RejectedTotal, RejectedCount, PaidExceptionTotal, PaidExceptionCount, RejectedExceptionTotal, RejectedExceptionCount, BankPaidTotal, BankPaidCount, BankRejectedTotal, BankRejectedCount}
            rowBankReconciliationControlRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBankReconciliationControlRow)
            Return rowBankReconciliationControlRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BankReconciliationControlDataTable = CType(MyBase.Clone,BankReconciliationControlDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BankReconciliationControlDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnForDate = MyBase.Columns("ForDate")
            Me.columnPaidTotal = MyBase.Columns("PaidTotal")
            Me.columnPaidCount = MyBase.Columns("PaidCount")
            Me.columnRejectedTotal = MyBase.Columns("RejectedTotal")
            Me.columnRejectedCount = MyBase.Columns("RejectedCount")
            Me.columnPaidExceptionTotal = MyBase.Columns("PaidExceptionTotal")
            Me.columnPaidExceptionCount = MyBase.Columns("PaidExceptionCount")
            Me.columnRejectedExceptionTotal = MyBase.Columns("RejectedExceptionTotal")
            Me.columnRejectedExceptionCount = MyBase.Columns("RejectedExceptionCount")
            Me.columnBankPaidTotal = MyBase.Columns("BankPaidTotal")
            Me.columnBankPaidCount = MyBase.Columns("BankPaidCount")
            Me.columnBankRejectedTotal = MyBase.Columns("BankRejectedTotal")
            Me.columnBankRejectedCount = MyBase.Columns("BankRejectedCount")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnForDate = New Global.System.Data.DataColumn("ForDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnForDate)
            Me.columnPaidTotal = New Global.System.Data.DataColumn("PaidTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidTotal)
            Me.columnPaidCount = New Global.System.Data.DataColumn("PaidCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidCount)
            Me.columnRejectedTotal = New Global.System.Data.DataColumn("RejectedTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRejectedTotal)
            Me.columnRejectedCount = New Global.System.Data.DataColumn("RejectedCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRejectedCount)
            Me.columnPaidExceptionTotal = New Global.System.Data.DataColumn("PaidExceptionTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidExceptionTotal)
            Me.columnPaidExceptionCount = New Global.System.Data.DataColumn("PaidExceptionCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidExceptionCount)
            Me.columnRejectedExceptionTotal = New Global.System.Data.DataColumn("RejectedExceptionTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRejectedExceptionTotal)
            Me.columnRejectedExceptionCount = New Global.System.Data.DataColumn("RejectedExceptionCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRejectedExceptionCount)
            Me.columnBankPaidTotal = New Global.System.Data.DataColumn("BankPaidTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankPaidTotal)
            Me.columnBankPaidCount = New Global.System.Data.DataColumn("BankPaidCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankPaidCount)
            Me.columnBankRejectedTotal = New Global.System.Data.DataColumn("BankRejectedTotal", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankRejectedTotal)
            Me.columnBankRejectedCount = New Global.System.Data.DataColumn("BankRejectedCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankRejectedCount)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBankReconciliationControlRow() As BankReconciliationControlRow
            Return CType(Me.NewRow,BankReconciliationControlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BankReconciliationControlRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BankReconciliationControlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BankReconciliationControlRowChangedEvent) Is Nothing) Then
                RaiseEvent BankReconciliationControlRowChanged(Me, New BankReconciliationControlRowChangeEvent(CType(e.Row,BankReconciliationControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BankReconciliationControlRowChangingEvent) Is Nothing) Then
                RaiseEvent BankReconciliationControlRowChanging(Me, New BankReconciliationControlRowChangeEvent(CType(e.Row,BankReconciliationControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BankReconciliationControlRowDeletedEvent) Is Nothing) Then
                RaiseEvent BankReconciliationControlRowDeleted(Me, New BankReconciliationControlRowChangeEvent(CType(e.Row,BankReconciliationControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BankReconciliationControlRowDeletingEvent) Is Nothing) Then
                RaiseEvent BankReconciliationControlRowDeleting(Me, New BankReconciliationControlRowChangeEvent(CType(e.Row,BankReconciliationControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBankReconciliationControlRow(ByVal row As BankReconciliationControlRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBankReconciliationControl = New dsBankReconciliationControl()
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
            attribute2.FixedValue = "BankReconciliationControlDataTable"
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
    Public Class BankReconciliationControlRow
        Inherits Global.System.Data.DataRow
        
        Private tableBankReconciliationControl As BankReconciliationControlDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBankReconciliationControl = CType(Me.Table,BankReconciliationControlDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ForDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.ForDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ForDate' in table 'BankReconciliationControl' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.ForDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaidTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.PaidTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidTotal' in table 'BankReconciliationControl' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.PaidTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaidCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.PaidCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidCount' in table 'BankReconciliationControl' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.PaidCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RejectedTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.RejectedTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RejectedTotal' in table 'BankReconciliationControl' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.RejectedTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RejectedCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.RejectedCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RejectedCount' in table 'BankReconciliationControl' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.RejectedCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaidExceptionTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.PaidExceptionTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidExceptionTotal' in table 'BankReconciliationControl' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.PaidExceptionTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaidExceptionCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.PaidExceptionCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidExceptionCount' in table 'BankReconciliationControl' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.PaidExceptionCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RejectedExceptionTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.RejectedExceptionTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RejectedExceptionTotal' in table 'BankReconciliationContr"& _ 
                            "ol' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.RejectedExceptionTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RejectedExceptionCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.RejectedExceptionCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RejectedExceptionCount' in table 'BankReconciliationContr"& _ 
                            "ol' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.RejectedExceptionCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankPaidTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.BankPaidTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankPaidTotal' in table 'BankReconciliationControl' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.BankPaidTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankPaidCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.BankPaidCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankPaidCount' in table 'BankReconciliationControl' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.BankPaidCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankRejectedTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.BankRejectedTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankRejectedTotal' in table 'BankReconciliationControl' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.BankRejectedTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankRejectedCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBankReconciliationControl.BankRejectedCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankRejectedCount' in table 'BankReconciliationControl' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBankReconciliationControl.BankRejectedCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsForDateNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.ForDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetForDateNull()
            Me(Me.tableBankReconciliationControl.ForDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaidTotalNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.PaidTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaidTotalNull()
            Me(Me.tableBankReconciliationControl.PaidTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaidCountNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.PaidCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaidCountNull()
            Me(Me.tableBankReconciliationControl.PaidCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRejectedTotalNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.RejectedTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRejectedTotalNull()
            Me(Me.tableBankReconciliationControl.RejectedTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRejectedCountNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.RejectedCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRejectedCountNull()
            Me(Me.tableBankReconciliationControl.RejectedCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaidExceptionTotalNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.PaidExceptionTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaidExceptionTotalNull()
            Me(Me.tableBankReconciliationControl.PaidExceptionTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaidExceptionCountNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.PaidExceptionCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaidExceptionCountNull()
            Me(Me.tableBankReconciliationControl.PaidExceptionCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRejectedExceptionTotalNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.RejectedExceptionTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRejectedExceptionTotalNull()
            Me(Me.tableBankReconciliationControl.RejectedExceptionTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRejectedExceptionCountNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.RejectedExceptionCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRejectedExceptionCountNull()
            Me(Me.tableBankReconciliationControl.RejectedExceptionCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBankPaidTotalNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.BankPaidTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBankPaidTotalNull()
            Me(Me.tableBankReconciliationControl.BankPaidTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBankPaidCountNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.BankPaidCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBankPaidCountNull()
            Me(Me.tableBankReconciliationControl.BankPaidCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBankRejectedTotalNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.BankRejectedTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBankRejectedTotalNull()
            Me(Me.tableBankReconciliationControl.BankRejectedTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBankRejectedCountNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliationControl.BankRejectedCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBankRejectedCountNull()
            Me(Me.tableBankReconciliationControl.BankRejectedCountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BankReconciliationControlRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As BankReconciliationControlRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BankReconciliationControlRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BankReconciliationControlRow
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
