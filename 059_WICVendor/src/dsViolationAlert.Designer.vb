Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsViolationAlert"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsViolationAlert
    Inherits Global.System.Data.DataSet
    
    Private tabledtViolationAlert As dtViolationAlertDataTable
    
    Private tabledtViolationCount As dtViolationCountDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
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
            If (Not (ds.Tables("dtViolationAlert")) Is Nothing) Then
                MyBase.Tables.Add(New dtViolationAlertDataTable(ds.Tables("dtViolationAlert")))
            End If
            If (Not (ds.Tables("dtViolationCount")) Is Nothing) Then
                MyBase.Tables.Add(New dtViolationCountDataTable(ds.Tables("dtViolationCount")))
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
    Public ReadOnly Property dtViolationAlert() As dtViolationAlertDataTable
        Get
            Return Me.tabledtViolationAlert
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtViolationCount() As dtViolationCountDataTable
        Get
            Return Me.tabledtViolationCount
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
        Dim cln As dsViolationAlert = CType(MyBase.Clone,dsViolationAlert)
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
            If (Not (ds.Tables("dtViolationAlert")) Is Nothing) Then
                MyBase.Tables.Add(New dtViolationAlertDataTable(ds.Tables("dtViolationAlert")))
            End If
            If (Not (ds.Tables("dtViolationCount")) Is Nothing) Then
                MyBase.Tables.Add(New dtViolationCountDataTable(ds.Tables("dtViolationCount")))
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
        Me.tabledtViolationAlert = CType(MyBase.Tables("dtViolationAlert"),dtViolationAlertDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtViolationAlert) Is Nothing) Then
                Me.tabledtViolationAlert.InitVars
            End If
        End If
        Me.tabledtViolationCount = CType(MyBase.Tables("dtViolationCount"),dtViolationCountDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtViolationCount) Is Nothing) Then
                Me.tabledtViolationCount.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsViolationAlert"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsViolationAlert.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtViolationAlert = New dtViolationAlertDataTable()
        MyBase.Tables.Add(Me.tabledtViolationAlert)
        Me.tabledtViolationCount = New dtViolationCountDataTable()
        MyBase.Tables.Add(Me.tabledtViolationCount)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedtViolationAlert() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedtViolationCount() As Boolean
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
        Dim ds As dsViolationAlert = New dsViolationAlert()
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
    
    Public Delegate Sub dtViolationAlertRowChangeEventHandler(ByVal sender As Object, ByVal e As dtViolationAlertRowChangeEvent)
    
    Public Delegate Sub dtViolationCountRowChangeEventHandler(ByVal sender As Object, ByVal e As dtViolationCountRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class dtViolationAlertDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtViolationAlertRow)
        
        Private columnViolationId As Global.System.Data.DataColumn
        
        Private columnVendorId As Global.System.Data.DataColumn
        
        Private columnCategory As Global.System.Data.DataColumn
        
        Private columnViolationTypeId As Global.System.Data.DataColumn
        
        Private columnViolationSanctionPoints As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnClassification As Global.System.Data.DataColumn
        
        Private columnViolationTypeSanctionPoints As Global.System.Data.DataColumn
        
        Private columnOCCURREDDATE As Global.System.Data.DataColumn
        
        Private columnFirstOCCURRENCEFINEAMOUNT As Global.System.Data.DataColumn
        
        Private columnFirstOCCURRENCEDISQLENGTH As Global.System.Data.DataColumn
        
        Private columnSubsequentPeriod As Global.System.Data.DataColumn
        
        Private columnSecondOCCURRENCEFINEAMOUNT As Global.System.Data.DataColumn
        
        Private columnSecondOCCURRENCEDISQLENGTH As Global.System.Data.DataColumn
        
        Private columnThirdOCCURRENCEFINEAMOUNT As Global.System.Data.DataColumn
        
        Private columnThirdOCCURRENCEDISQLENGTH As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtViolationAlert"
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
        Public ReadOnly Property ViolationIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnViolationId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VendorIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVendorId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ViolationTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnViolationTypeId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ViolationSanctionPointsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnViolationSanctionPoints
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassificationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassification
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ViolationTypeSanctionPointsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnViolationTypeSanctionPoints
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OCCURREDDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCCURREDDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstOCCURRENCEFINEAMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstOCCURRENCEFINEAMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstOCCURRENCEDISQLENGTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstOCCURRENCEDISQLENGTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubsequentPeriodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubsequentPeriod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SecondOCCURRENCEFINEAMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecondOCCURRENCEFINEAMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SecondOCCURRENCEDISQLENGTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecondOCCURRENCEDISQLENGTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ThirdOCCURRENCEFINEAMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThirdOCCURRENCEFINEAMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ThirdOCCURRENCEDISQLENGTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThirdOCCURRENCEDISQLENGTH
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtViolationAlertRow
            Get
                Return CType(Me.Rows(index),dtViolationAlertRow)
            End Get
        End Property
        
        Public Event dtViolationAlertRowChanging As dtViolationAlertRowChangeEventHandler
        
        Public Event dtViolationAlertRowChanged As dtViolationAlertRowChangeEventHandler
        
        Public Event dtViolationAlertRowDeleting As dtViolationAlertRowChangeEventHandler
        
        Public Event dtViolationAlertRowDeleted As dtViolationAlertRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdddtViolationAlertRow(ByVal row As dtViolationAlertRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddtViolationAlertRow(ByVal ViolationId As String, ByVal VendorId As Short, ByVal Category As String, ByVal ViolationTypeId As String, ByVal ViolationSanctionPoints As Short, ByVal Description As String, ByVal Classification As String, ByVal ViolationTypeSanctionPoints As String, ByVal OCCURREDDATE As String, ByVal FirstOCCURRENCEFINEAMOUNT As String, ByVal FirstOCCURRENCEDISQLENGTH As String, ByVal SubsequentPeriod As String, ByVal SecondOCCURRENCEFINEAMOUNT As String, ByVal SecondOCCURRENCEDISQLENGTH As String, ByVal ThirdOCCURRENCEFINEAMOUNT As String, ByVal ThirdOCCURRENCEDISQLENGTH As String) As dtViolationAlertRow
            Dim rowdtViolationAlertRow As dtViolationAlertRow = CType(Me.NewRow,dtViolationAlertRow)
            Dim columnValuesArray() As Object = New Object() {ViolationId, VendorId, Category, ViolationTypeId, ViolationSanctionPoints, Description, Classification, ViolationTypeSanctionPoints, OCCURREDDATE, FirstOCCURRENCEFINEAMOUNT, FirstOCCURRENCEDISQLENGTH, SubsequentPeriod, SecondOCCURRENCEFINEAMOUNT, SecondOCCURRENCEDISQLENGTH, ThirdOCCURRENCEFINEAMOUNT, ThirdOCCURRENCEDISQLENGTH}
            rowdtViolationAlertRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtViolationAlertRow)
            Return rowdtViolationAlertRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtViolationAlertDataTable = CType(MyBase.Clone,dtViolationAlertDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtViolationAlertDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnViolationId = MyBase.Columns("ViolationId")
            Me.columnVendorId = MyBase.Columns("VendorId")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnViolationTypeId = MyBase.Columns("ViolationTypeId")
            Me.columnViolationSanctionPoints = MyBase.Columns("VIOLATIONSANCTIONPOINTS")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnClassification = MyBase.Columns("CLASSIFICATION")
            Me.columnViolationTypeSanctionPoints = MyBase.Columns("VIOLATIONTYPESANCTIONPOINTS")
            Me.columnOCCURREDDATE = MyBase.Columns("OCCURREDDATE")
            Me.columnFirstOCCURRENCEFINEAMOUNT = MyBase.Columns("FirstOCCURRENCEFINEAMOUNT")
            Me.columnFirstOCCURRENCEDISQLENGTH = MyBase.Columns("FirstOCCURRENCEDISQLENGTH")
            Me.columnSubsequentPeriod = MyBase.Columns("SubsequentPeriod")
            Me.columnSecondOCCURRENCEFINEAMOUNT = MyBase.Columns("SecondOCCURRENCEFINEAMOUNT")
            Me.columnSecondOCCURRENCEDISQLENGTH = MyBase.Columns("SecondOCCURRENCEDISQLENGTH")
            Me.columnThirdOCCURRENCEFINEAMOUNT = MyBase.Columns("ThirdOCCURRENCEFINEAMOUNT")
            Me.columnThirdOCCURRENCEDISQLENGTH = MyBase.Columns("ThirdOCCURRENCEDISQLENGTH")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnViolationId = New Global.System.Data.DataColumn("ViolationId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnViolationId)
            Me.columnVendorId = New Global.System.Data.DataColumn("VendorId", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVendorId)
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnViolationTypeId = New Global.System.Data.DataColumn("ViolationTypeId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnViolationTypeId)
            Me.columnViolationSanctionPoints = New Global.System.Data.DataColumn("VIOLATIONSANCTIONPOINTS", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            Me.columnViolationSanctionPoints.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "ViolationSanctionPoints")
            Me.columnViolationSanctionPoints.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "ViolationSanctionPointsColumn")
            Me.columnViolationSanctionPoints.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnViolationSanctionPoints")
            Me.columnViolationSanctionPoints.ExtendedProperties.Add("Generator_UserColumnName", "VIOLATIONSANCTIONPOINTS")
            MyBase.Columns.Add(Me.columnViolationSanctionPoints)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnClassification = New Global.System.Data.DataColumn("CLASSIFICATION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnClassification.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Classification")
            Me.columnClassification.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "ClassificationColumn")
            Me.columnClassification.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnClassification")
            Me.columnClassification.ExtendedProperties.Add("Generator_UserColumnName", "CLASSIFICATION")
            MyBase.Columns.Add(Me.columnClassification)
            Me.columnViolationTypeSanctionPoints = New Global.System.Data.DataColumn("VIOLATIONTYPESANCTIONPOINTS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnViolationTypeSanctionPoints.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "ViolationTypeSanctionPoints")
            Me.columnViolationTypeSanctionPoints.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "ViolationTypeSanctionPointsColumn")
            Me.columnViolationTypeSanctionPoints.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnViolationTypeSanctionPoints")
            Me.columnViolationTypeSanctionPoints.ExtendedProperties.Add("Generator_UserColumnName", "VIOLATIONTYPESANCTIONPOINTS")
            MyBase.Columns.Add(Me.columnViolationTypeSanctionPoints)
            Me.columnOCCURREDDATE = New Global.System.Data.DataColumn("OCCURREDDATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCCURREDDATE)
            Me.columnFirstOCCURRENCEFINEAMOUNT = New Global.System.Data.DataColumn("FirstOCCURRENCEFINEAMOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstOCCURRENCEFINEAMOUNT)
            Me.columnFirstOCCURRENCEDISQLENGTH = New Global.System.Data.DataColumn("FirstOCCURRENCEDISQLENGTH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstOCCURRENCEDISQLENGTH)
            Me.columnSubsequentPeriod = New Global.System.Data.DataColumn("SubsequentPeriod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubsequentPeriod)
            Me.columnSecondOCCURRENCEFINEAMOUNT = New Global.System.Data.DataColumn("SecondOCCURRENCEFINEAMOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecondOCCURRENCEFINEAMOUNT)
            Me.columnSecondOCCURRENCEDISQLENGTH = New Global.System.Data.DataColumn("SecondOCCURRENCEDISQLENGTH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecondOCCURRENCEDISQLENGTH)
            Me.columnThirdOCCURRENCEFINEAMOUNT = New Global.System.Data.DataColumn("ThirdOCCURRENCEFINEAMOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThirdOCCURRENCEFINEAMOUNT)
            Me.columnThirdOCCURRENCEDISQLENGTH = New Global.System.Data.DataColumn("ThirdOCCURRENCEDISQLENGTH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThirdOCCURRENCEDISQLENGTH)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewdtViolationAlertRow() As dtViolationAlertRow
            Return CType(Me.NewRow,dtViolationAlertRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtViolationAlertRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtViolationAlertRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtViolationAlertRowChangedEvent) Is Nothing) Then
                RaiseEvent dtViolationAlertRowChanged(Me, New dtViolationAlertRowChangeEvent(CType(e.Row,dtViolationAlertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtViolationAlertRowChangingEvent) Is Nothing) Then
                RaiseEvent dtViolationAlertRowChanging(Me, New dtViolationAlertRowChangeEvent(CType(e.Row,dtViolationAlertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtViolationAlertRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtViolationAlertRowDeleted(Me, New dtViolationAlertRowChangeEvent(CType(e.Row,dtViolationAlertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtViolationAlertRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtViolationAlertRowDeleting(Me, New dtViolationAlertRowChangeEvent(CType(e.Row,dtViolationAlertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovedtViolationAlertRow(ByVal row As dtViolationAlertRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsViolationAlert = New dsViolationAlert()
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
            attribute2.FixedValue = "dtViolationAlertDataTable"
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
    Public Class dtViolationCountDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtViolationCountRow)
        
        Private columnTotalSanctionPoints As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtViolationCount"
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
        Public ReadOnly Property TotalSanctionPointsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalSanctionPoints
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtViolationCountRow
            Get
                Return CType(Me.Rows(index),dtViolationCountRow)
            End Get
        End Property
        
        Public Event dtViolationCountRowChanging As dtViolationCountRowChangeEventHandler
        
        Public Event dtViolationCountRowChanged As dtViolationCountRowChangeEventHandler
        
        Public Event dtViolationCountRowDeleting As dtViolationCountRowChangeEventHandler
        
        Public Event dtViolationCountRowDeleted As dtViolationCountRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdddtViolationCountRow(ByVal row As dtViolationCountRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddtViolationCountRow(ByVal TotalSanctionPoints As Short) As dtViolationCountRow
            Dim rowdtViolationCountRow As dtViolationCountRow = CType(Me.NewRow,dtViolationCountRow)
            Dim columnValuesArray() As Object = New Object() {TotalSanctionPoints}
            rowdtViolationCountRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtViolationCountRow)
            Return rowdtViolationCountRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtViolationCountDataTable = CType(MyBase.Clone,dtViolationCountDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtViolationCountDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTotalSanctionPoints = MyBase.Columns("TotalSanctionPoints")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTotalSanctionPoints = New Global.System.Data.DataColumn("TotalSanctionPoints", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalSanctionPoints)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewdtViolationCountRow() As dtViolationCountRow
            Return CType(Me.NewRow,dtViolationCountRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtViolationCountRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtViolationCountRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtViolationCountRowChangedEvent) Is Nothing) Then
                RaiseEvent dtViolationCountRowChanged(Me, New dtViolationCountRowChangeEvent(CType(e.Row,dtViolationCountRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtViolationCountRowChangingEvent) Is Nothing) Then
                RaiseEvent dtViolationCountRowChanging(Me, New dtViolationCountRowChangeEvent(CType(e.Row,dtViolationCountRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtViolationCountRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtViolationCountRowDeleted(Me, New dtViolationCountRowChangeEvent(CType(e.Row,dtViolationCountRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtViolationCountRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtViolationCountRowDeleting(Me, New dtViolationCountRowChangeEvent(CType(e.Row,dtViolationCountRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovedtViolationCountRow(ByVal row As dtViolationCountRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsViolationAlert = New dsViolationAlert()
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
            attribute2.FixedValue = "dtViolationCountDataTable"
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
    Public Class dtViolationAlertRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtViolationAlert As dtViolationAlertDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtViolationAlert = CType(Me.Table,dtViolationAlertDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ViolationId() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.ViolationIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ViolationId' in table 'dtViolationAlert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.ViolationIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VendorId() As Short
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.VendorIdColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VendorId' in table 'dtViolationAlert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.VendorIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category' in table 'dtViolationAlert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.CategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ViolationTypeId() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.ViolationTypeIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ViolationTypeId' in table 'dtViolationAlert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.ViolationTypeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ViolationSanctionPoints() As Short
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.ViolationSanctionPointsColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VIOLATIONSANCTIONPOINTS' in table 'dtViolationAlert' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.ViolationSanctionPointsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'dtViolationAlert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Classification() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.ClassificationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CLASSIFICATION' in table 'dtViolationAlert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.ClassificationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ViolationTypeSanctionPoints() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.ViolationTypeSanctionPointsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VIOLATIONTYPESANCTIONPOINTS' in table 'dtViolationAlert' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.ViolationTypeSanctionPointsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCCURREDDATE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.OCCURREDDATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCCURREDDATE' in table 'dtViolationAlert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.OCCURREDDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstOCCURRENCEFINEAMOUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.FirstOCCURRENCEFINEAMOUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstOCCURRENCEFINEAMOUNT' in table 'dtViolationAlert' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.FirstOCCURRENCEFINEAMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstOCCURRENCEDISQLENGTH() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.FirstOCCURRENCEDISQLENGTHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstOCCURRENCEDISQLENGTH' in table 'dtViolationAlert' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.FirstOCCURRENCEDISQLENGTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubsequentPeriod() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.SubsequentPeriodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubsequentPeriod' in table 'dtViolationAlert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.SubsequentPeriodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SecondOCCURRENCEFINEAMOUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.SecondOCCURRENCEFINEAMOUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecondOCCURRENCEFINEAMOUNT' in table 'dtViolationAlert' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.SecondOCCURRENCEFINEAMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SecondOCCURRENCEDISQLENGTH() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.SecondOCCURRENCEDISQLENGTHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecondOCCURRENCEDISQLENGTH' in table 'dtViolationAlert' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.SecondOCCURRENCEDISQLENGTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThirdOCCURRENCEFINEAMOUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.ThirdOCCURRENCEFINEAMOUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThirdOCCURRENCEFINEAMOUNT' in table 'dtViolationAlert' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.ThirdOCCURRENCEFINEAMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThirdOCCURRENCEDISQLENGTH() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationAlert.ThirdOCCURRENCEDISQLENGTHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThirdOCCURRENCEDISQLENGTH' in table 'dtViolationAlert' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationAlert.ThirdOCCURRENCEDISQLENGTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsViolationIdNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.ViolationIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetViolationIdNull()
            Me(Me.tabledtViolationAlert.ViolationIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVendorIdNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.VendorIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVendorIdNull()
            Me(Me.tabledtViolationAlert.VendorIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.CategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryNull()
            Me(Me.tabledtViolationAlert.CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsViolationTypeIdNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.ViolationTypeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetViolationTypeIdNull()
            Me(Me.tabledtViolationAlert.ViolationTypeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsViolationSanctionPointsNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.ViolationSanctionPointsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetViolationSanctionPointsNull()
            Me(Me.tabledtViolationAlert.ViolationSanctionPointsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tabledtViolationAlert.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassificationNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.ClassificationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassificationNull()
            Me(Me.tabledtViolationAlert.ClassificationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsViolationTypeSanctionPointsNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.ViolationTypeSanctionPointsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetViolationTypeSanctionPointsNull()
            Me(Me.tabledtViolationAlert.ViolationTypeSanctionPointsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCCURREDDATENull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.OCCURREDDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCCURREDDATENull()
            Me(Me.tabledtViolationAlert.OCCURREDDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirstOCCURRENCEFINEAMOUNTNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.FirstOCCURRENCEFINEAMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirstOCCURRENCEFINEAMOUNTNull()
            Me(Me.tabledtViolationAlert.FirstOCCURRENCEFINEAMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirstOCCURRENCEDISQLENGTHNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.FirstOCCURRENCEDISQLENGTHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirstOCCURRENCEDISQLENGTHNull()
            Me(Me.tabledtViolationAlert.FirstOCCURRENCEDISQLENGTHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubsequentPeriodNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.SubsequentPeriodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubsequentPeriodNull()
            Me(Me.tabledtViolationAlert.SubsequentPeriodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSecondOCCURRENCEFINEAMOUNTNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.SecondOCCURRENCEFINEAMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSecondOCCURRENCEFINEAMOUNTNull()
            Me(Me.tabledtViolationAlert.SecondOCCURRENCEFINEAMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSecondOCCURRENCEDISQLENGTHNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.SecondOCCURRENCEDISQLENGTHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSecondOCCURRENCEDISQLENGTHNull()
            Me(Me.tabledtViolationAlert.SecondOCCURRENCEDISQLENGTHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThirdOCCURRENCEFINEAMOUNTNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.ThirdOCCURRENCEFINEAMOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThirdOCCURRENCEFINEAMOUNTNull()
            Me(Me.tabledtViolationAlert.ThirdOCCURRENCEFINEAMOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThirdOCCURRENCEDISQLENGTHNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationAlert.ThirdOCCURRENCEDISQLENGTHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThirdOCCURRENCEDISQLENGTHNull()
            Me(Me.tabledtViolationAlert.ThirdOCCURRENCEDISQLENGTHColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtViolationCountRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtViolationCount As dtViolationCountDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtViolationCount = CType(Me.Table,dtViolationCountDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalSanctionPoints() As Short
            Get
                Try 
                    Return CType(Me(Me.tabledtViolationCount.TotalSanctionPointsColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalSanctionPoints' in table 'dtViolationCount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtViolationCount.TotalSanctionPointsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalSanctionPointsNull() As Boolean
            Return Me.IsNull(Me.tabledtViolationCount.TotalSanctionPointsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalSanctionPointsNull()
            Me(Me.tabledtViolationCount.TotalSanctionPointsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtViolationAlertRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtViolationAlertRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As dtViolationAlertRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As dtViolationAlertRow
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
    Public Class dtViolationCountRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtViolationCountRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As dtViolationCountRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As dtViolationCountRow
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
