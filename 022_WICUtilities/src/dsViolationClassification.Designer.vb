'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsViolationClassification"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsViolationClassification
    Inherits Global.System.Data.DataSet
    
    Private tabledtViolationClassification As dtViolationClassificationDataTable
    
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
            If (Not (ds.Tables("dtViolationClassification")) Is Nothing) Then
                MyBase.Tables.Add(New dtViolationClassificationDataTable(ds.Tables("dtViolationClassification")))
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
    Public ReadOnly Property dtViolationClassification() As dtViolationClassificationDataTable
        Get
            Return Me.tabledtViolationClassification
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
        Dim cln As dsViolationClassification = CType(MyBase.Clone,dsViolationClassification)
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
            If (Not (ds.Tables("dtViolationClassification")) Is Nothing) Then
                MyBase.Tables.Add(New dtViolationClassificationDataTable(ds.Tables("dtViolationClassification")))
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
        Me.tabledtViolationClassification = CType(MyBase.Tables("dtViolationClassification"),dtViolationClassificationDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtViolationClassification) Is Nothing) Then
                Me.tabledtViolationClassification.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsViolationClassification"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsViolationClassification.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtViolationClassification = New dtViolationClassificationDataTable
        MyBase.Tables.Add(Me.tabledtViolationClassification)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedtViolationClassification() As Boolean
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
        Dim ds As dsViolationClassification = New dsViolationClassification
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
    
    Public Delegate Sub dtViolationClassificationRowChangeEventHandler(ByVal sender As Object, ByVal e As dtViolationClassificationRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtViolationClassificationDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtViolationClassificationRow)
        
        Private columnviolationClassification As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnfirstOccuranceFineAmount As Global.System.Data.DataColumn
        
        Private columnfirstOccuranceDisqLength As Global.System.Data.DataColumn
        
        Private columnSubsequentPeriod As Global.System.Data.DataColumn
        
        Private columnSecondOccuranceFineAmount As Global.System.Data.DataColumn
        
        Private columnSecondOccuranceDisqLength As Global.System.Data.DataColumn
        
        Private columnthirdOccuranceFineAmount As Global.System.Data.DataColumn
        
        Private columnThirdOccuranceDisqLength As Global.System.Data.DataColumn
        
        Private columnFlag As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtViolationClassification"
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
        Public ReadOnly Property violationClassificationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnviolationClassification
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property firstOccuranceFineAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfirstOccuranceFineAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property firstOccuranceDisqLengthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfirstOccuranceDisqLength
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubsequentPeriodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubsequentPeriod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SecondOccuranceFineAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecondOccuranceFineAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SecondOccuranceDisqLengthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecondOccuranceDisqLength
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property thirdOccuranceFineAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnthirdOccuranceFineAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ThirdOccuranceDisqLengthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThirdOccuranceDisqLength
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFlag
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtViolationClassificationRow
            Get
                Return CType(Me.Rows(index),dtViolationClassificationRow)
            End Get
        End Property
        
        Public Event dtViolationClassificationRowChanging As dtViolationClassificationRowChangeEventHandler
        
        Public Event dtViolationClassificationRowChanged As dtViolationClassificationRowChangeEventHandler
        
        Public Event dtViolationClassificationRowDeleting As dtViolationClassificationRowChangeEventHandler
        
        Public Event dtViolationClassificationRowDeleted As dtViolationClassificationRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdddtViolationClassificationRow(ByVal row As dtViolationClassificationRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddtViolationClassificationRow( _
                    ByVal violationClassification As String,  _
                    ByVal Description As String,  _
                    ByVal firstOccuranceFineAmount As Double,  _
                    ByVal firstOccuranceDisqLength As Short,  _
                    ByVal SubsequentPeriod As Short,  _
                    ByVal SecondOccuranceFineAmount As Double,  _
                    ByVal SecondOccuranceDisqLength As Short,  _
                    ByVal thirdOccuranceFineAmount As Double,  _
                    ByVal ThirdOccuranceDisqLength As Short,  _
                    ByVal Flag As String) As dtViolationClassificationRow
            Dim rowdtViolationClassificationRow As dtViolationClassificationRow = CType(Me.NewRow,dtViolationClassificationRow)
            Dim columnValuesArray() As Object = New Object() {violationClassification, Description, firstOccuranceFineAmount, firstOccuranceDisqLength, SubsequentPeriod, SecondOccuranceFineAmount, SecondOccuranceDisqLength, thirdOccuranceFineAmount, ThirdOccuranceDisqLength, Flag}
            rowdtViolationClassificationRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtViolationClassificationRow)
            Return rowdtViolationClassificationRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByviolationClassification(ByVal violationClassification As String) As dtViolationClassificationRow
            Return CType(Me.Rows.Find(New Object() {violationClassification}),dtViolationClassificationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtViolationClassificationDataTable = CType(MyBase.Clone,dtViolationClassificationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtViolationClassificationDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnviolationClassification = MyBase.Columns("ViolationClassification")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnfirstOccuranceFineAmount = MyBase.Columns("FirstOccuranceFineAmount")
            Me.columnfirstOccuranceDisqLength = MyBase.Columns("FirstOccuranceDisqLength")
            Me.columnSubsequentPeriod = MyBase.Columns("SubsequentPeriod")
            Me.columnSecondOccuranceFineAmount = MyBase.Columns("SecondOccuranceFineAmount")
            Me.columnSecondOccuranceDisqLength = MyBase.Columns("SecondOccuranceDisqLength")
            Me.columnthirdOccuranceFineAmount = MyBase.Columns("ThirdOccuranceFineAmount")
            Me.columnThirdOccuranceDisqLength = MyBase.Columns("ThirdOccuranceDisqLength")
            Me.columnFlag = MyBase.Columns("Flag")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnviolationClassification = New Global.System.Data.DataColumn("ViolationClassification", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnviolationClassification.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "violationClassification")
            Me.columnviolationClassification.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "violationClassificationColumn")
            Me.columnviolationClassification.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnviolationClassification")
            Me.columnviolationClassification.ExtendedProperties.Add("Generator_UserColumnName", "ViolationClassification")
            MyBase.Columns.Add(Me.columnviolationClassification)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnfirstOccuranceFineAmount = New Global.System.Data.DataColumn("FirstOccuranceFineAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.columnfirstOccuranceFineAmount.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "firstOccuranceFineAmount")
            Me.columnfirstOccuranceFineAmount.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "firstOccuranceFineAmountColumn")
            Me.columnfirstOccuranceFineAmount.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnfirstOccuranceFineAmount")
            Me.columnfirstOccuranceFineAmount.ExtendedProperties.Add("Generator_UserColumnName", "FirstOccuranceFineAmount")
            MyBase.Columns.Add(Me.columnfirstOccuranceFineAmount)
            Me.columnfirstOccuranceDisqLength = New Global.System.Data.DataColumn("FirstOccuranceDisqLength", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.columnfirstOccuranceDisqLength.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "firstOccuranceDisqLength")
            Me.columnfirstOccuranceDisqLength.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "firstOccuranceDisqLengthColumn")
            Me.columnfirstOccuranceDisqLength.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnfirstOccuranceDisqLength")
            Me.columnfirstOccuranceDisqLength.ExtendedProperties.Add("Generator_UserColumnName", "FirstOccuranceDisqLength")
            MyBase.Columns.Add(Me.columnfirstOccuranceDisqLength)
            Me.columnSubsequentPeriod = New Global.System.Data.DataColumn("SubsequentPeriod", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubsequentPeriod)
            Me.columnSecondOccuranceFineAmount = New Global.System.Data.DataColumn("SecondOccuranceFineAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecondOccuranceFineAmount)
            Me.columnSecondOccuranceDisqLength = New Global.System.Data.DataColumn("SecondOccuranceDisqLength", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecondOccuranceDisqLength)
            Me.columnthirdOccuranceFineAmount = New Global.System.Data.DataColumn("ThirdOccuranceFineAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.columnthirdOccuranceFineAmount.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "thirdOccuranceFineAmount")
            Me.columnthirdOccuranceFineAmount.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "thirdOccuranceFineAmountColumn")
            Me.columnthirdOccuranceFineAmount.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnthirdOccuranceFineAmount")
            Me.columnthirdOccuranceFineAmount.ExtendedProperties.Add("Generator_UserColumnName", "ThirdOccuranceFineAmount")
            MyBase.Columns.Add(Me.columnthirdOccuranceFineAmount)
            Me.columnThirdOccuranceDisqLength = New Global.System.Data.DataColumn("ThirdOccuranceDisqLength", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThirdOccuranceDisqLength)
            Me.columnFlag = New Global.System.Data.DataColumn("Flag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlag)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnviolationClassification}, true))
            Me.columnviolationClassification.AllowDBNull = false
            Me.columnviolationClassification.Unique = true
            Me.columnfirstOccuranceFineAmount.ReadOnly = false
            Me.columnfirstOccuranceFineAmount.DefaultValue = CType(0,Double)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewdtViolationClassificationRow() As dtViolationClassificationRow
            Return CType(Me.NewRow,dtViolationClassificationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtViolationClassificationRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtViolationClassificationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtViolationClassificationRowChangedEvent) Is Nothing) Then
                RaiseEvent dtViolationClassificationRowChanged(Me, New dtViolationClassificationRowChangeEvent(CType(e.Row,dtViolationClassificationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtViolationClassificationRowChangingEvent) Is Nothing) Then
                RaiseEvent dtViolationClassificationRowChanging(Me, New dtViolationClassificationRowChangeEvent(CType(e.Row,dtViolationClassificationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtViolationClassificationRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtViolationClassificationRowDeleted(Me, New dtViolationClassificationRowChangeEvent(CType(e.Row,dtViolationClassificationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtViolationClassificationRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtViolationClassificationRowDeleting(Me, New dtViolationClassificationRowChangeEvent(CType(e.Row,dtViolationClassificationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovedtViolationClassificationRow(ByVal row As dtViolationClassificationRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsViolationClassification = New dsViolationClassification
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
            attribute2.FixedValue = "dtViolationClassificationDataTable"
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
    Public Class dtViolationClassificationRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtViolationClassification As dtViolationClassificationDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtViolationClassification = CType(Me.Table,dtViolationClassificationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property violationClassification() As String
            Get
                Return CType(Me(Me.tabledtViolationClassification.violationClassificationColumn),String)
            End Get
            Set
                Me(Me.tabledtViolationClassification.violationClassificationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationClassification.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtViolationClassification' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationClassification.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property firstOccuranceFineAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationClassification.firstOccuranceFineAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstOccuranceFineAmount' in table 'dtViolationClassificatio"& _ 
                            "n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationClassification.firstOccuranceFineAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property firstOccuranceDisqLength() As Short
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationClassification.firstOccuranceDisqLengthColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstOccuranceDisqLength' in table 'dtViolationClassificatio"& _ 
                            "n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationClassification.firstOccuranceDisqLengthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubsequentPeriod() As Short
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationClassification.SubsequentPeriodColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubsequentPeriod' in table 'dtViolationClassification' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationClassification.SubsequentPeriodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SecondOccuranceFineAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationClassification.SecondOccuranceFineAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecondOccuranceFineAmount' in table 'dtViolationClassificatio"& _ 
                            "n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationClassification.SecondOccuranceFineAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SecondOccuranceDisqLength() As Short
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationClassification.SecondOccuranceDisqLengthColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecondOccuranceDisqLength' in table 'dtViolationClassificatio"& _ 
                            "n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationClassification.SecondOccuranceDisqLengthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property thirdOccuranceFineAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationClassification.thirdOccuranceFineAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThirdOccuranceFineAmount' in table 'dtViolationClassification'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationClassification.thirdOccuranceFineAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThirdOccuranceDisqLength() As Short
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationClassification.ThirdOccuranceDisqLengthColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThirdOccuranceDisqLength' in table 'dtViolationClassification"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationClassification.ThirdOccuranceDisqLengthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Flag() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationClassification.FlagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Flag' in table 'dtViolationClassification' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationClassification.FlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationClassification.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tabledtViolationClassification.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfirstOccuranceFineAmountNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationClassification.firstOccuranceFineAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfirstOccuranceFineAmountNull()
            Me(Me.tabledtViolationClassification.firstOccuranceFineAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfirstOccuranceDisqLengthNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationClassification.firstOccuranceDisqLengthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfirstOccuranceDisqLengthNull()
            Me(Me.tabledtViolationClassification.firstOccuranceDisqLengthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubsequentPeriodNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationClassification.SubsequentPeriodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubsequentPeriodNull()
            Me(Me.tabledtViolationClassification.SubsequentPeriodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSecondOccuranceFineAmountNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationClassification.SecondOccuranceFineAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSecondOccuranceFineAmountNull()
            Me(Me.tabledtViolationClassification.SecondOccuranceFineAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSecondOccuranceDisqLengthNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationClassification.SecondOccuranceDisqLengthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSecondOccuranceDisqLengthNull()
            Me(Me.tabledtViolationClassification.SecondOccuranceDisqLengthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsthirdOccuranceFineAmountNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationClassification.thirdOccuranceFineAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetthirdOccuranceFineAmountNull()
            Me(Me.tabledtViolationClassification.thirdOccuranceFineAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThirdOccuranceDisqLengthNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationClassification.ThirdOccuranceDisqLengthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThirdOccuranceDisqLengthNull()
            Me(Me.tabledtViolationClassification.ThirdOccuranceDisqLengthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFlagNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationClassification.FlagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFlagNull()
            Me(Me.tabledtViolationClassification.FlagColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtViolationClassificationRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtViolationClassificationRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As dtViolationClassificationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As dtViolationClassificationRow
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
