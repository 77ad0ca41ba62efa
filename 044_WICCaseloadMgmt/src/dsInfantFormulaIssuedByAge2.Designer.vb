Option Strict Off
Option Explicit On


'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsInfantFormulaIssuedByAge2"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsInfantFormulaIssuedByAge2
    Inherits Global.System.Data.DataSet
    
    Private tableInfantFormulaIssuedByAge As InfantFormulaIssuedByAgeDataTable
    
    Private tableInfantFormulaIssuedExcel As InfantFormulaIssuedExcelDataTable
    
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
            If (Not (ds.Tables("InfantFormulaIssuedByAge")) Is Nothing) Then
                MyBase.Tables.Add(New InfantFormulaIssuedByAgeDataTable(ds.Tables("InfantFormulaIssuedByAge")))
            End If
            If (Not (ds.Tables("InfantFormulaIssuedExcel")) Is Nothing) Then
                MyBase.Tables.Add(New InfantFormulaIssuedExcelDataTable(ds.Tables("InfantFormulaIssuedExcel")))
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
    Public ReadOnly Property InfantFormulaIssuedByAge() As InfantFormulaIssuedByAgeDataTable
        Get
            Return Me.tableInfantFormulaIssuedByAge
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InfantFormulaIssuedExcel() As InfantFormulaIssuedExcelDataTable
        Get
            Return Me.tableInfantFormulaIssuedExcel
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsInfantFormulaIssuedByAge2 = CType(MyBase.Clone,dsInfantFormulaIssuedByAge2)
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
            If (Not (ds.Tables("InfantFormulaIssuedByAge")) Is Nothing) Then
                MyBase.Tables.Add(New InfantFormulaIssuedByAgeDataTable(ds.Tables("InfantFormulaIssuedByAge")))
            End If
            If (Not (ds.Tables("InfantFormulaIssuedExcel")) Is Nothing) Then
                MyBase.Tables.Add(New InfantFormulaIssuedExcelDataTable(ds.Tables("InfantFormulaIssuedExcel")))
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
        Me.tableInfantFormulaIssuedByAge = CType(MyBase.Tables("InfantFormulaIssuedByAge"),InfantFormulaIssuedByAgeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInfantFormulaIssuedByAge) Is Nothing) Then
                Me.tableInfantFormulaIssuedByAge.InitVars
            End If
        End If
        Me.tableInfantFormulaIssuedExcel = CType(MyBase.Tables("InfantFormulaIssuedExcel"),InfantFormulaIssuedExcelDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInfantFormulaIssuedExcel) Is Nothing) Then
                Me.tableInfantFormulaIssuedExcel.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsInfantFormulaIssuedByAge2"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsInfantFormulaIssuedByAge2.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableInfantFormulaIssuedByAge = New InfantFormulaIssuedByAgeDataTable()
        MyBase.Tables.Add(Me.tableInfantFormulaIssuedByAge)
        Me.tableInfantFormulaIssuedExcel = New InfantFormulaIssuedExcelDataTable()
        MyBase.Tables.Add(Me.tableInfantFormulaIssuedExcel)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInfantFormulaIssuedByAge() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInfantFormulaIssuedExcel() As Boolean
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
        Dim ds As dsInfantFormulaIssuedByAge2 = New dsInfantFormulaIssuedByAge2()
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
    
    Public Delegate Sub InfantFormulaIssuedByAgeRowChangeEventHandler(ByVal sender As Object, ByVal e As InfantFormulaIssuedByAgeRowChangeEvent)
    
    Public Delegate Sub InfantFormulaIssuedExcelRowChangeEventHandler(ByVal sender As Object, ByVal e As InfantFormulaIssuedExcelRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class InfantFormulaIssuedByAgeDataTable
        Inherits Global.System.Data.TypedTableBase(Of InfantFormulaIssuedByAgeRow)
        
        Private columnAGENCYID As Global.System.Data.DataColumn
        
        Private columnAGENCYNAME As Global.System.Data.DataColumn
        
        Private columnClinicID As Global.System.Data.DataColumn
        
        Private columnClinicName As Global.System.Data.DataColumn
        
        Private columnContact01 As Global.System.Data.DataColumn
        
        Private columnContact12 As Global.System.Data.DataColumn
        
        Private columnContact23 As Global.System.Data.DataColumn
        
        Private columnContact34 As Global.System.Data.DataColumn
        
        Private columnContact45 As Global.System.Data.DataColumn
        
        Private columnContact56 As Global.System.Data.DataColumn
        
        Private columnContact67 As Global.System.Data.DataColumn
        
        Private columnContact78 As Global.System.Data.DataColumn
        
        Private columnContact89 As Global.System.Data.DataColumn
        
        Private columnContact910 As Global.System.Data.DataColumn
        
        Private columnContact1011 As Global.System.Data.DataColumn
        
        Private columnContact1112 As Global.System.Data.DataColumn
        
        Private columnContact1212 As Global.System.Data.DataColumn
        
        Private columnMedical01 As Global.System.Data.DataColumn
        
        Private columnMedical12 As Global.System.Data.DataColumn
        
        Private columnMedical23 As Global.System.Data.DataColumn
        
        Private columnMedical34 As Global.System.Data.DataColumn
        
        Private columnMedical45 As Global.System.Data.DataColumn
        
        Private columnMedical56 As Global.System.Data.DataColumn
        
        Private columnMedical67 As Global.System.Data.DataColumn
        
        Private columnMedical78 As Global.System.Data.DataColumn
        
        Private columnMedical89 As Global.System.Data.DataColumn
        
        Private columnMedical910 As Global.System.Data.DataColumn
        
        Private columnMedical1011 As Global.System.Data.DataColumn
        
        Private columnMedical1112 As Global.System.Data.DataColumn
        
        Private columnMedical1212 As Global.System.Data.DataColumn
        
        Private columnNonContact01 As Global.System.Data.DataColumn
        
        Private columnNonContact12 As Global.System.Data.DataColumn
        
        Private columnNonContact23 As Global.System.Data.DataColumn
        
        Private columnNonContact34 As Global.System.Data.DataColumn
        
        Private columnNonContact45 As Global.System.Data.DataColumn
        
        Private columnNonContact56 As Global.System.Data.DataColumn
        
        Private columnNonContact67 As Global.System.Data.DataColumn
        
        Private columnNonContact78 As Global.System.Data.DataColumn
        
        Private columnNonContact89 As Global.System.Data.DataColumn
        
        Private columnNonContact910 As Global.System.Data.DataColumn
        
        Private columnNonContact1011 As Global.System.Data.DataColumn
        
        Private columnNonContact1112 As Global.System.Data.DataColumn
        
        Private columnNonContact1212 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InfantFormulaIssuedByAge"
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
        Public ReadOnly Property AGENCYIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGENCYID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGENCYNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGENCYNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact01
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact23
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact34
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact45Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact45
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact56Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact56
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact67Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact67
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact78Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact78
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact89Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact89
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact910Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact910
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact1011Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact1011
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact1112Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact1112
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact1212Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact1212
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical01
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical23
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical34
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical45Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical45
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical56Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical56
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical67Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical67
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical78Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical78
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical89Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical89
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical910Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical910
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical1011Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical1011
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical1112Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical1112
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Medical1212Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedical1212
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact01
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact23
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact34
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact45Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact45
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact56Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact56
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact67Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact67
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact78Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact78
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact89Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact89
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact910Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact910
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact1011Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact1011
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact1112Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact1112
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContact1212Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContact1212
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As InfantFormulaIssuedByAgeRow
            Get
                Return CType(Me.Rows(index),InfantFormulaIssuedByAgeRow)
            End Get
        End Property
        
        Public Event InfantFormulaIssuedByAgeRowChanging As InfantFormulaIssuedByAgeRowChangeEventHandler
        
        Public Event InfantFormulaIssuedByAgeRowChanged As InfantFormulaIssuedByAgeRowChangeEventHandler
        
        Public Event InfantFormulaIssuedByAgeRowDeleting As InfantFormulaIssuedByAgeRowChangeEventHandler
        
        Public Event InfantFormulaIssuedByAgeRowDeleted As InfantFormulaIssuedByAgeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInfantFormulaIssuedByAgeRow(ByVal row As InfantFormulaIssuedByAgeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInfantFormulaIssuedByAgeRow( _
                    ByVal AGENCYID As String,  _
                    ByVal AGENCYNAME As String,  _
                    ByVal ClinicID As String,  _
                    ByVal ClinicName As String,  _
                    ByVal Contact01 As String,  _
                    ByVal Contact12 As String,  _
                    ByVal Contact23 As String,  _
                    ByVal Contact34 As String,  _
                    ByVal Contact45 As String,  _
                    ByVal Contact56 As String,  _
                    ByVal Contact67 As String,  _
                    ByVal Contact78 As String,  _
                    ByVal Contact89 As String,  _
                    ByVal Contact910 As String,  _
                    ByVal Contact1011 As String,  _
                    ByVal Contact1112 As String,  _
                    ByVal Contact1212 As String,  _
                    ByVal Medical01 As String,  _
                    ByVal Medical12 As String,  _
                    ByVal Medical23 As String,  _
                    ByVal Medical34 As String,  _
                    ByVal Medical45 As String,  _
                    ByVal Medical56 As String,  _
                    ByVal Medical67 As String,  _
                    ByVal Medical78 As String,  _
                    ByVal Medical89 As String,  _
                    ByVal Medical910 As String,  _
                    ByVal Medical1011 As String,  _
                    ByVal Medical1112 As String,  _
                    ByVal Medical1212 As String,  _
                    ByVal NonContact01 As String,  _
                    ByVal NonContact12 As String,  _
                    ByVal NonContact23 As String,  _
                    ByVal NonContact34 As String,  _
                    ByVal NonContact45 As String,  _
                    ByVal NonContact56 As String,  _
                    ByVal NonContact67 As String,  _
                    ByVal NonContact78 As String,  _
                    ByVal NonContact89 As String,  _
                    ByVal NonContact910 As String,  _
                    ByVal NonContact1011 As String,  _
                    ByVal NonContact1112 As String,  _
                    ByVal NonContact1212 As String) As InfantFormulaIssuedByAgeRow
            Dim rowInfantFormulaIssuedByAgeRow As InfantFormulaIssuedByAgeRow = CType(Me.NewRow,InfantFormulaIssuedByAgeRow)
            Dim columnValuesArray() As Object = New Object() {AGENCYID, AGENCYNAME, ClinicID, ClinicName, Contact01, Contact12, Contact23, Contact34, Contact45, Contact56, Contact67, Contact78, Contact89, Contact910, Contact1011, Contact1112, Contact1212, Medical01, Medical12, Medical23, Medical34, Medical45, Medical56, Medical67, Medical78, Medical89, Medical910, Medical1011, Medical1112, Medical1212, NonContact01, NonContact12, NonContact23, NonContact34, NonContact45, NonContact56, NonContact67, NonContact78, NonContact89, NonContact910, NonContact1011, NonContact1112, NonContact1212}
            rowInfantFormulaIssuedByAgeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInfantFormulaIssuedByAgeRow)
            Return rowInfantFormulaIssuedByAgeRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InfantFormulaIssuedByAgeDataTable = CType(MyBase.Clone,InfantFormulaIssuedByAgeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InfantFormulaIssuedByAgeDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAGENCYID = MyBase.Columns("AGENCYID")
            Me.columnAGENCYNAME = MyBase.Columns("AGENCYNAME")
            Me.columnClinicID = MyBase.Columns("ClinicID")
            Me.columnClinicName = MyBase.Columns("ClinicName")
            Me.columnContact01 = MyBase.Columns("Contact01")
            Me.columnContact12 = MyBase.Columns("Contact12")
            Me.columnContact23 = MyBase.Columns("Contact23")
            Me.columnContact34 = MyBase.Columns("Contact34")
            Me.columnContact45 = MyBase.Columns("Contact45")
            Me.columnContact56 = MyBase.Columns("Contact56")
            Me.columnContact67 = MyBase.Columns("Contact67")
            Me.columnContact78 = MyBase.Columns("Contact78")
            Me.columnContact89 = MyBase.Columns("Contact89")
            Me.columnContact910 = MyBase.Columns("Contact910")
            Me.columnContact1011 = MyBase.Columns("Contact1011")
            Me.columnContact1112 = MyBase.Columns("Contact1112")
            Me.columnContact1212 = MyBase.Columns("Contact1212")
            Me.columnMedical01 = MyBase.Columns("Medical01")
            Me.columnMedical12 = MyBase.Columns("Medical12")
            Me.columnMedical23 = MyBase.Columns("Medical23")
            Me.columnMedical34 = MyBase.Columns("Medical34")
            Me.columnMedical45 = MyBase.Columns("Medical45")
            Me.columnMedical56 = MyBase.Columns("Medical56")
            Me.columnMedical67 = MyBase.Columns("Medical67")
            Me.columnMedical78 = MyBase.Columns("Medical78")
            Me.columnMedical89 = MyBase.Columns("Medical89")
            Me.columnMedical910 = MyBase.Columns("Medical910")
            Me.columnMedical1011 = MyBase.Columns("Medical1011")
            Me.columnMedical1112 = MyBase.Columns("Medical1112")
            Me.columnMedical1212 = MyBase.Columns("Medical1212")
            Me.columnNonContact01 = MyBase.Columns("NonContact01")
            Me.columnNonContact12 = MyBase.Columns("NonContact12")
            Me.columnNonContact23 = MyBase.Columns("NonContact23")
            Me.columnNonContact34 = MyBase.Columns("NonContact34")
            Me.columnNonContact45 = MyBase.Columns("NonContact45")
            Me.columnNonContact56 = MyBase.Columns("NonContact56")
            Me.columnNonContact67 = MyBase.Columns("NonContact67")
            Me.columnNonContact78 = MyBase.Columns("NonContact78")
            Me.columnNonContact89 = MyBase.Columns("NonContact89")
            Me.columnNonContact910 = MyBase.Columns("NonContact910")
            Me.columnNonContact1011 = MyBase.Columns("NonContact1011")
            Me.columnNonContact1112 = MyBase.Columns("NonContact1112")
            Me.columnNonContact1212 = MyBase.Columns("NonContact1212")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAGENCYID = New Global.System.Data.DataColumn("AGENCYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGENCYID)
            Me.columnAGENCYNAME = New Global.System.Data.DataColumn("AGENCYNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGENCYNAME)
            Me.columnClinicID = New Global.System.Data.DataColumn("ClinicID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicID)
            Me.columnClinicName = New Global.System.Data.DataColumn("ClinicName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicName)
            Me.columnContact01 = New Global.System.Data.DataColumn("Contact01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact01)
            Me.columnContact12 = New Global.System.Data.DataColumn("Contact12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact12)
            Me.columnContact23 = New Global.System.Data.DataColumn("Contact23", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact23)
            Me.columnContact34 = New Global.System.Data.DataColumn("Contact34", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact34)
            Me.columnContact45 = New Global.System.Data.DataColumn("Contact45", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact45)
            Me.columnContact56 = New Global.System.Data.DataColumn("Contact56", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact56)
            Me.columnContact67 = New Global.System.Data.DataColumn("Contact67", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact67)
            Me.columnContact78 = New Global.System.Data.DataColumn("Contact78", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact78)
            Me.columnContact89 = New Global.System.Data.DataColumn("Contact89", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact89)
            Me.columnContact910 = New Global.System.Data.DataColumn("Contact910", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact910)
            Me.columnContact1011 = New Global.System.Data.DataColumn("Contact1011", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact1011)
            Me.columnContact1112 = New Global.System.Data.DataColumn("Contact1112", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact1112)
            Me.columnContact1212 = New Global.System.Data.DataColumn("Contact1212", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact1212)
            Me.columnMedical01 = New Global.System.Data.DataColumn("Medical01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical01)
            Me.columnMedical12 = New Global.System.Data.DataColumn("Medical12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical12)
            Me.columnMedical23 = New Global.System.Data.DataColumn("Medical23", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical23)
            Me.columnMedical34 = New Global.System.Data.DataColumn("Medical34", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical34)
            Me.columnMedical45 = New Global.System.Data.DataColumn("Medical45", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical45)
            Me.columnMedical56 = New Global.System.Data.DataColumn("Medical56", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical56)
            Me.columnMedical67 = New Global.System.Data.DataColumn("Medical67", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical67)
            Me.columnMedical78 = New Global.System.Data.DataColumn("Medical78", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical78)
            Me.columnMedical89 = New Global.System.Data.DataColumn("Medical89", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical89)
            Me.columnMedical910 = New Global.System.Data.DataColumn("Medical910", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical910)
            Me.columnMedical1011 = New Global.System.Data.DataColumn("Medical1011", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical1011)
            Me.columnMedical1112 = New Global.System.Data.DataColumn("Medical1112", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical1112)
            Me.columnMedical1212 = New Global.System.Data.DataColumn("Medical1212", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedical1212)
            Me.columnNonContact01 = New Global.System.Data.DataColumn("NonContact01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact01)
            Me.columnNonContact12 = New Global.System.Data.DataColumn("NonContact12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact12)
            Me.columnNonContact23 = New Global.System.Data.DataColumn("NonContact23", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact23)
            Me.columnNonContact34 = New Global.System.Data.DataColumn("NonContact34", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact34)
            Me.columnNonContact45 = New Global.System.Data.DataColumn("NonContact45", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact45)
            Me.columnNonContact56 = New Global.System.Data.DataColumn("NonContact56", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact56)
            Me.columnNonContact67 = New Global.System.Data.DataColumn("NonContact67", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact67)
            Me.columnNonContact78 = New Global.System.Data.DataColumn("NonContact78", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact78)
            Me.columnNonContact89 = New Global.System.Data.DataColumn("NonContact89", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact89)
            Me.columnNonContact910 = New Global.System.Data.DataColumn("NonContact910", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact910)
            Me.columnNonContact1011 = New Global.System.Data.DataColumn("NonContact1011", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact1011)
            Me.columnNonContact1112 = New Global.System.Data.DataColumn("NonContact1112", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact1112)
            Me.columnNonContact1212 = New Global.System.Data.DataColumn("NonContact1212", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContact1212)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInfantFormulaIssuedByAgeRow() As InfantFormulaIssuedByAgeRow
            Return CType(Me.NewRow,InfantFormulaIssuedByAgeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InfantFormulaIssuedByAgeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InfantFormulaIssuedByAgeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InfantFormulaIssuedByAgeRowChangedEvent) Is Nothing) Then
                RaiseEvent InfantFormulaIssuedByAgeRowChanged(Me, New InfantFormulaIssuedByAgeRowChangeEvent(CType(e.Row,InfantFormulaIssuedByAgeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InfantFormulaIssuedByAgeRowChangingEvent) Is Nothing) Then
                RaiseEvent InfantFormulaIssuedByAgeRowChanging(Me, New InfantFormulaIssuedByAgeRowChangeEvent(CType(e.Row,InfantFormulaIssuedByAgeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InfantFormulaIssuedByAgeRowDeletedEvent) Is Nothing) Then
                RaiseEvent InfantFormulaIssuedByAgeRowDeleted(Me, New InfantFormulaIssuedByAgeRowChangeEvent(CType(e.Row,InfantFormulaIssuedByAgeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InfantFormulaIssuedByAgeRowDeletingEvent) Is Nothing) Then
                RaiseEvent InfantFormulaIssuedByAgeRowDeleting(Me, New InfantFormulaIssuedByAgeRowChangeEvent(CType(e.Row,InfantFormulaIssuedByAgeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInfantFormulaIssuedByAgeRow(ByVal row As InfantFormulaIssuedByAgeRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsInfantFormulaIssuedByAge2 = New dsInfantFormulaIssuedByAge2()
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
            attribute2.FixedValue = "InfantFormulaIssuedByAgeDataTable"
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
    Partial Public Class InfantFormulaIssuedExcelDataTable
        Inherits Global.System.Data.TypedTableBase(Of InfantFormulaIssuedExcelRow)
        
        Private columnAgencyID As Global.System.Data.DataColumn
        
        Private columnAgencyName As Global.System.Data.DataColumn
        
        Private columnClinicID As Global.System.Data.DataColumn
        
        Private columnClinicName As Global.System.Data.DataColumn
        
        Private columnAgeRange As Global.System.Data.DataColumn
        
        Private columnTotalInfants As Global.System.Data.DataColumn
        
        Private columnContract As Global.System.Data.DataColumn
        
        Private columnNonContract As Global.System.Data.DataColumn
        
        Private columnMedSpec As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InfantFormulaIssuedExcel"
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
        Public ReadOnly Property AgencyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgencyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgeRangeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgeRange
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalInfantsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalInfants
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContractColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContract
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonContractColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonContract
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MedSpecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedSpec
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As InfantFormulaIssuedExcelRow
            Get
                Return CType(Me.Rows(index),InfantFormulaIssuedExcelRow)
            End Get
        End Property
        
        Public Event InfantFormulaIssuedExcelRowChanging As InfantFormulaIssuedExcelRowChangeEventHandler
        
        Public Event InfantFormulaIssuedExcelRowChanged As InfantFormulaIssuedExcelRowChangeEventHandler
        
        Public Event InfantFormulaIssuedExcelRowDeleting As InfantFormulaIssuedExcelRowChangeEventHandler
        
        Public Event InfantFormulaIssuedExcelRowDeleted As InfantFormulaIssuedExcelRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInfantFormulaIssuedExcelRow(ByVal row As InfantFormulaIssuedExcelRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInfantFormulaIssuedExcelRow(ByVal AgencyID As String, ByVal AgencyName As String, ByVal ClinicID As String, ByVal ClinicName As String, ByVal AgeRange As String, ByVal TotalInfants As String, ByVal Contract As String, ByVal NonContract As String, ByVal MedSpec As String) As InfantFormulaIssuedExcelRow
            Dim rowInfantFormulaIssuedExcelRow As InfantFormulaIssuedExcelRow = CType(Me.NewRow,InfantFormulaIssuedExcelRow)
            Dim columnValuesArray() As Object = New Object() {AgencyID, AgencyName, ClinicID, ClinicName, AgeRange, TotalInfants, Contract, NonContract, MedSpec}
            rowInfantFormulaIssuedExcelRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInfantFormulaIssuedExcelRow)
            Return rowInfantFormulaIssuedExcelRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InfantFormulaIssuedExcelDataTable = CType(MyBase.Clone,InfantFormulaIssuedExcelDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InfantFormulaIssuedExcelDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAgencyID = MyBase.Columns("AgencyID")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnClinicID = MyBase.Columns("ClinicID")
            Me.columnClinicName = MyBase.Columns("ClinicName")
            Me.columnAgeRange = MyBase.Columns("AgeRange")
            Me.columnTotalInfants = MyBase.Columns("TotalInfants")
            Me.columnContract = MyBase.Columns("Contract")
            Me.columnNonContract = MyBase.Columns("NonContract")
            Me.columnMedSpec = MyBase.Columns("MedSpec")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAgencyID = New Global.System.Data.DataColumn("AgencyID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyID)
            Me.columnAgencyName = New Global.System.Data.DataColumn("AgencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyName)
            Me.columnClinicID = New Global.System.Data.DataColumn("ClinicID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicID)
            Me.columnClinicName = New Global.System.Data.DataColumn("ClinicName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicName)
            Me.columnAgeRange = New Global.System.Data.DataColumn("AgeRange", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgeRange)
            Me.columnTotalInfants = New Global.System.Data.DataColumn("TotalInfants", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalInfants)
            Me.columnContract = New Global.System.Data.DataColumn("Contract", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContract)
            Me.columnNonContract = New Global.System.Data.DataColumn("NonContract", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonContract)
            Me.columnMedSpec = New Global.System.Data.DataColumn("MedSpec", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedSpec)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInfantFormulaIssuedExcelRow() As InfantFormulaIssuedExcelRow
            Return CType(Me.NewRow,InfantFormulaIssuedExcelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InfantFormulaIssuedExcelRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InfantFormulaIssuedExcelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InfantFormulaIssuedExcelRowChangedEvent) Is Nothing) Then
                RaiseEvent InfantFormulaIssuedExcelRowChanged(Me, New InfantFormulaIssuedExcelRowChangeEvent(CType(e.Row,InfantFormulaIssuedExcelRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InfantFormulaIssuedExcelRowChangingEvent) Is Nothing) Then
                RaiseEvent InfantFormulaIssuedExcelRowChanging(Me, New InfantFormulaIssuedExcelRowChangeEvent(CType(e.Row,InfantFormulaIssuedExcelRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InfantFormulaIssuedExcelRowDeletedEvent) Is Nothing) Then
                RaiseEvent InfantFormulaIssuedExcelRowDeleted(Me, New InfantFormulaIssuedExcelRowChangeEvent(CType(e.Row,InfantFormulaIssuedExcelRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InfantFormulaIssuedExcelRowDeletingEvent) Is Nothing) Then
                RaiseEvent InfantFormulaIssuedExcelRowDeleting(Me, New InfantFormulaIssuedExcelRowChangeEvent(CType(e.Row,InfantFormulaIssuedExcelRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInfantFormulaIssuedExcelRow(ByVal row As InfantFormulaIssuedExcelRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsInfantFormulaIssuedByAge2 = New dsInfantFormulaIssuedByAge2()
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
            attribute2.FixedValue = "InfantFormulaIssuedExcelDataTable"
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
    Partial Public Class InfantFormulaIssuedByAgeRow
        Inherits Global.System.Data.DataRow
        
        Private tableInfantFormulaIssuedByAge As InfantFormulaIssuedByAgeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInfantFormulaIssuedByAge = CType(Me.Table,InfantFormulaIssuedByAgeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGENCYID() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.AGENCYIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGENCYID' in table 'InfantFormulaIssuedByAge' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.AGENCYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGENCYNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.AGENCYNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGENCYNAME' in table 'InfantFormulaIssuedByAge' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.AGENCYNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicID() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.ClinicIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicID' in table 'InfantFormulaIssuedByAge' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.ClinicIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicName() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.ClinicNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicName' in table 'InfantFormulaIssuedByAge' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.ClinicNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact01() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact01' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact12() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact12' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact23() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact23Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact23' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact34() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact34Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact34' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact45() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact45Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact45' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact45Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact56() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact56Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact56' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact56Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact67() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact67Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact67' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact67Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact78() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact78Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact78' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact78Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact89() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact89Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact89' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact89Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact910() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact910Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact910' in table 'InfantFormulaIssuedByAge' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact910Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact1011() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact1011Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact1011' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact1011Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact1112() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact1112Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact1112' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact1112Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact1212() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Contact1212Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contact1212' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Contact1212Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical01() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical01' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical12() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical12' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical23() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical23Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical23' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical34() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical34Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical34' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical45() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical45Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical45' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical45Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical56() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical56Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical56' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical56Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical67() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical67Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical67' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical67Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical78() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical78Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical78' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical78Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical89() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical89Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical89' in table 'InfantFormulaIssuedByAge' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical89Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical910() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical910Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical910' in table 'InfantFormulaIssuedByAge' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical910Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical1011() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical1011Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical1011' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical1011Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical1112() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical1112Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical1112' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical1112Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medical1212() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.Medical1212Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medical1212' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.Medical1212Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact01() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact01' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact12() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact12' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact23() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact23Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact23' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact34() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact34Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact34' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact34Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact45() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact45Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact45' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact45Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact56() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact56Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact56' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact56Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact67() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact67Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact67' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact67Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact78() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact78Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact78' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact78Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact89() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact89Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact89' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact89Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact910() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact910Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact910' in table 'InfantFormulaIssuedByAge' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact910Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact1011() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact1011Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact1011' in table 'InfantFormulaIssuedByAge' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact1011Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact1112() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact1112Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact1112' in table 'InfantFormulaIssuedByAge' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact1112Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContact1212() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedByAge.NonContact1212Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContact1212' in table 'InfantFormulaIssuedByAge' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedByAge.NonContact1212Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGENCYIDNull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.AGENCYIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGENCYIDNull()
            Me(Me.tableInfantFormulaIssuedByAge.AGENCYIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGENCYNAMENull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.AGENCYNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGENCYNAMENull()
            Me(Me.tableInfantFormulaIssuedByAge.AGENCYNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicIDNull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.ClinicIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicIDNull()
            Me(Me.tableInfantFormulaIssuedByAge.ClinicIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicNameNull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.ClinicNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicNameNull()
            Me(Me.tableInfantFormulaIssuedByAge.ClinicNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact01Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact01Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact01Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact01Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact12Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact12Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact23Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact23Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact23Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact23Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact34Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact34Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact34Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact34Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact45Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact45Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact45Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact45Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact56Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact56Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact56Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact56Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact67Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact67Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact67Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact67Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact78Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact78Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact78Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact78Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact89Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact89Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact89Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact89Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact910Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact910Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact910Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact910Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact1011Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact1011Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact1011Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact1011Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact1112Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact1112Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact1112Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact1112Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact1212Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Contact1212Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact1212Null()
            Me(Me.tableInfantFormulaIssuedByAge.Contact1212Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical01Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical01Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical01Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical01Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical12Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical12Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical23Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical23Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical23Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical23Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical34Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical34Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical34Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical34Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical45Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical45Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical45Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical45Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical56Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical56Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical56Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical56Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical67Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical67Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical67Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical67Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical78Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical78Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical78Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical78Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical89Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical89Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical89Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical89Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical910Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical910Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical910Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical910Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical1011Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical1011Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical1011Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical1011Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical1112Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical1112Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical1112Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical1112Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedical1212Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.Medical1212Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedical1212Null()
            Me(Me.tableInfantFormulaIssuedByAge.Medical1212Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact01Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact01Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact01Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact01Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact12Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact12Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact23Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact23Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact23Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact23Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact34Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact34Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact34Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact34Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact45Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact45Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact45Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact45Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact56Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact56Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact56Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact56Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact67Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact67Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact67Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact67Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact78Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact78Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact78Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact78Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact89Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact89Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact89Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact89Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact910Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact910Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact910Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact910Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact1011Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact1011Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact1011Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact1011Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact1112Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact1112Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact1112Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact1112Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContact1212Null() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedByAge.NonContact1212Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContact1212Null()
            Me(Me.tableInfantFormulaIssuedByAge.NonContact1212Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InfantFormulaIssuedExcelRow
        Inherits Global.System.Data.DataRow
        
        Private tableInfantFormulaIssuedExcel As InfantFormulaIssuedExcelDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInfantFormulaIssuedExcel = CType(Me.Table,InfantFormulaIssuedExcelDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyID() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedExcel.AgencyIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyID' in table 'InfantFormulaIssuedExcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedExcel.AgencyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedExcel.AgencyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyName' in table 'InfantFormulaIssuedExcel' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedExcel.AgencyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicID() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedExcel.ClinicIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicID' in table 'InfantFormulaIssuedExcel' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedExcel.ClinicIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicName() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedExcel.ClinicNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicName' in table 'InfantFormulaIssuedExcel' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedExcel.ClinicNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgeRange() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedExcel.AgeRangeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgeRange' in table 'InfantFormulaIssuedExcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedExcel.AgeRangeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalInfants() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedExcel.TotalInfantsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalInfants' in table 'InfantFormulaIssuedExcel' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedExcel.TotalInfantsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contract() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedExcel.ContractColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Contract' in table 'InfantFormulaIssuedExcel' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedExcel.ContractColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonContract() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedExcel.NonContractColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonContract' in table 'InfantFormulaIssuedExcel' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedExcel.NonContractColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MedSpec() As String
            Get
                Try 
                    Return CType(Me(Me.tableInfantFormulaIssuedExcel.MedSpecColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MedSpec' in table 'InfantFormulaIssuedExcel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInfantFormulaIssuedExcel.MedSpecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIDNull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedExcel.AgencyIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIDNull()
            Me(Me.tableInfantFormulaIssuedExcel.AgencyIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedExcel.AgencyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyNameNull()
            Me(Me.tableInfantFormulaIssuedExcel.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicIDNull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedExcel.ClinicIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicIDNull()
            Me(Me.tableInfantFormulaIssuedExcel.ClinicIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicNameNull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedExcel.ClinicNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicNameNull()
            Me(Me.tableInfantFormulaIssuedExcel.ClinicNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgeRangeNull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedExcel.AgeRangeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgeRangeNull()
            Me(Me.tableInfantFormulaIssuedExcel.AgeRangeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalInfantsNull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedExcel.TotalInfantsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalInfantsNull()
            Me(Me.tableInfantFormulaIssuedExcel.TotalInfantsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContractNull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedExcel.ContractColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContractNull()
            Me(Me.tableInfantFormulaIssuedExcel.ContractColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonContractNull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedExcel.NonContractColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonContractNull()
            Me(Me.tableInfantFormulaIssuedExcel.NonContractColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedSpecNull() As Boolean
            Return Me.IsNull(Me.tableInfantFormulaIssuedExcel.MedSpecColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedSpecNull()
            Me(Me.tableInfantFormulaIssuedExcel.MedSpecColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InfantFormulaIssuedByAgeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As InfantFormulaIssuedByAgeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As InfantFormulaIssuedByAgeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As InfantFormulaIssuedByAgeRow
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
    Public Class InfantFormulaIssuedExcelRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As InfantFormulaIssuedExcelRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As InfantFormulaIssuedExcelRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As InfantFormulaIssuedExcelRow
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
