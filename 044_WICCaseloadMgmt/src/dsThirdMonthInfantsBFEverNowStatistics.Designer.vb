'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsThirdMonthInfantsBFEverNowStatistics"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsThirdMonthInfantsBFEverNowStatistics
    Inherits Global.System.Data.DataSet
    
    Private tableThirdMonthInfantsBFEverNowStatistics As ThirdMonthInfantsBFEverNowStatisticsDataTable
    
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
            If (Not (ds.Tables("uspGetThirdMonthInfantsBFEverNowStatistics")) Is Nothing) Then
                MyBase.Tables.Add(New ThirdMonthInfantsBFEverNowStatisticsDataTable(ds.Tables("uspGetThirdMonthInfantsBFEverNowStatistics")))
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
    Public ReadOnly Property ThirdMonthInfantsBFEverNowStatistics() As ThirdMonthInfantsBFEverNowStatisticsDataTable
        Get
            Return Me.tableThirdMonthInfantsBFEverNowStatistics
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
        Dim cln As dsThirdMonthInfantsBFEverNowStatistics = CType(MyBase.Clone,dsThirdMonthInfantsBFEverNowStatistics)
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
            If (Not (ds.Tables("uspGetThirdMonthInfantsBFEverNowStatistics")) Is Nothing) Then
                MyBase.Tables.Add(New ThirdMonthInfantsBFEverNowStatisticsDataTable(ds.Tables("uspGetThirdMonthInfantsBFEverNowStatistics")))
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
        Me.tableThirdMonthInfantsBFEverNowStatistics = CType(MyBase.Tables("uspGetThirdMonthInfantsBFEverNowStatistics"),ThirdMonthInfantsBFEverNowStatisticsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableThirdMonthInfantsBFEverNowStatistics) Is Nothing) Then
                Me.tableThirdMonthInfantsBFEverNowStatistics.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsThirdMonthInfantsBFEverNowStatistics"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsThirdMonthInfantsBFEverNowStatistics.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableThirdMonthInfantsBFEverNowStatistics = New ThirdMonthInfantsBFEverNowStatisticsDataTable()
        MyBase.Tables.Add(Me.tableThirdMonthInfantsBFEverNowStatistics)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuspGetThirdMonthInfantsBFEverNowStatistics() As Boolean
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
        Dim ds As dsThirdMonthInfantsBFEverNowStatistics = New dsThirdMonthInfantsBFEverNowStatistics()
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
    
    Public Delegate Sub uspGetThirdMonthInfantsBFEverNowStatisticsRowChangeEventHandler(ByVal sender As Object, ByVal e As uspGetThirdMonthInfantsBFEverNowStatisticsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ThirdMonthInfantsBFEverNowStatisticsDataTable
        Inherits Global.System.Data.TypedTableBase(Of uspGetThirdMonthInfantsBFEverNowStatisticsRow)
        
        Private columnGRANTEEID As Global.System.Data.DataColumn
        
        Private columnLOCALAGENCYID As Global.System.Data.DataColumn
        
        Private columnYESORNO As Global.System.Data.DataColumn
        
        Private columnAGE3RDMONTHEVERBF As Global.System.Data.DataColumn
        
        Private columnAGE3RDMONTHEVERBFPCT As Global.System.Data.DataColumn
        
        Private columnAGE3RDMONTHEVERBFCURBF As Global.System.Data.DataColumn
        
        Private columnAGE3RDMONTHEVERBFCURBFPCT As Global.System.Data.DataColumn
        
        Private columnNAME As Global.System.Data.DataColumn
        
        Private columnSORTORDER As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "uspGetThirdMonthInfantsBFEverNowStatistics"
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
        Public ReadOnly Property GRANTEEIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGRANTEEID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LOCALAGENCYIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLOCALAGENCYID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property YESORNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYESORNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGE3RDMONTHEVERBFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGE3RDMONTHEVERBF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGE3RDMONTHEVERBFPCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGE3RDMONTHEVERBFPCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGE3RDMONTHEVERBFCURBFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGE3RDMONTHEVERBFCURBF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGE3RDMONTHEVERBFCURBFPCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGE3RDMONTHEVERBFCURBFPCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SORTORDERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSORTORDER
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As uspGetThirdMonthInfantsBFEverNowStatisticsRow
            Get
                Return CType(Me.Rows(index),uspGetThirdMonthInfantsBFEverNowStatisticsRow)
            End Get
        End Property
        
        Public Event uspGetThirdMonthInfantsBFEverNowStatisticsRowChanging As uspGetThirdMonthInfantsBFEverNowStatisticsRowChangeEventHandler
        
        Public Event uspGetThirdMonthInfantsBFEverNowStatisticsRowChanged As uspGetThirdMonthInfantsBFEverNowStatisticsRowChangeEventHandler
        
        Public Event uspGetThirdMonthInfantsBFEverNowStatisticsRowDeleting As uspGetThirdMonthInfantsBFEverNowStatisticsRowChangeEventHandler
        
        Public Event uspGetThirdMonthInfantsBFEverNowStatisticsRowDeleted As uspGetThirdMonthInfantsBFEverNowStatisticsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdduspGetThirdMonthInfantsBFEverNowStatisticsRow(ByVal row As uspGetThirdMonthInfantsBFEverNowStatisticsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdduspGetThirdMonthInfantsBFEverNowStatisticsRow( _
                    ByVal GRANTEEID As Integer,  _
                    ByVal LOCALAGENCYID As String,  _
                    ByVal YESORNO As String,  _
                    ByVal AGE3RDMONTHEVERBF As Integer,  _
                    ByVal AGE3RDMONTHEVERBFPCT As Decimal,  _
                    ByVal AGE3RDMONTHEVERBFCURBF As Integer,  _
                    ByVal AGE3RDMONTHEVERBFCURBFPCT As Decimal,  _
                    ByVal NAME As String,  _
                    ByVal SORTORDER As Integer) As uspGetThirdMonthInfantsBFEverNowStatisticsRow
            Dim ruspGetThirdMonthInfantsBFEverNowStatisticsRow As uspGetThirdMonthInfantsBFEverNowStatisticsRow = CType(Me.NewRow,uspGetThirdMonthInfantsBFEverNowStatisticsRow)
            Dim columnValuesArray() As Object = New Object() {GRANTEEID, LOCALAGENCYID, YESORNO, AGE3RDMONTHEVERBF, AGE3RDMONTHEVERBFPCT, AGE3RDMONTHEVERBFCURBF, AGE3RDMONTHEVERBFCURBFPCT, NAME, SORTORDER}
            ruspGetThirdMonthInfantsBFEverNowStatisticsRow.ItemArray = columnValuesArray
            Me.Rows.Add(ruspGetThirdMonthInfantsBFEverNowStatisticsRow)
            Return ruspGetThirdMonthInfantsBFEverNowStatisticsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ThirdMonthInfantsBFEverNowStatisticsDataTable = CType(MyBase.Clone,ThirdMonthInfantsBFEverNowStatisticsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ThirdMonthInfantsBFEverNowStatisticsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnGRANTEEID = MyBase.Columns("GRANTEEID")
            Me.columnLOCALAGENCYID = MyBase.Columns("LOCALAGENCYID")
            Me.columnYESORNO = MyBase.Columns("YESORNO")
            Me.columnAGE3RDMONTHEVERBF = MyBase.Columns("AGE3RDMONTHEVERBF")
            Me.columnAGE3RDMONTHEVERBFPCT = MyBase.Columns("AGE3RDMONTHEVERBFPCT")
            Me.columnAGE3RDMONTHEVERBFCURBF = MyBase.Columns("AGE3RDMONTHEVERBFCURBF")
            Me.columnAGE3RDMONTHEVERBFCURBFPCT = MyBase.Columns("AGE3RDMONTHEVERBFCURBFPCT")
            Me.columnNAME = MyBase.Columns("NAME")
            Me.columnSORTORDER = MyBase.Columns("SORTORDER")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnGRANTEEID = New Global.System.Data.DataColumn("GRANTEEID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGRANTEEID)
            Me.columnLOCALAGENCYID = New Global.System.Data.DataColumn("LOCALAGENCYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOCALAGENCYID)
            Me.columnYESORNO = New Global.System.Data.DataColumn("YESORNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYESORNO)
            Me.columnAGE3RDMONTHEVERBF = New Global.System.Data.DataColumn("AGE3RDMONTHEVERBF", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGE3RDMONTHEVERBF)
            Me.columnAGE3RDMONTHEVERBFPCT = New Global.System.Data.DataColumn("AGE3RDMONTHEVERBFPCT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGE3RDMONTHEVERBFPCT)
            Me.columnAGE3RDMONTHEVERBFCURBF = New Global.System.Data.DataColumn("AGE3RDMONTHEVERBFCURBF", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGE3RDMONTHEVERBFCURBF)
            Me.columnAGE3RDMONTHEVERBFCURBFPCT = New Global.System.Data.DataColumn("AGE3RDMONTHEVERBFCURBFPCT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGE3RDMONTHEVERBFCURBFPCT)
            Me.columnNAME = New Global.System.Data.DataColumn("NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAME)
            Me.columnSORTORDER = New Global.System.Data.DataColumn("SORTORDER", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSORTORDER)
            Me.columnLOCALAGENCYID.MaxLength = 3
            Me.columnYESORNO.MaxLength = 5
            Me.columnAGE3RDMONTHEVERBF.ReadOnly = true
            Me.columnAGE3RDMONTHEVERBFPCT.ReadOnly = true
            Me.columnAGE3RDMONTHEVERBFCURBF.ReadOnly = true
            Me.columnAGE3RDMONTHEVERBFCURBFPCT.ReadOnly = true
            Me.columnNAME.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewuspGetThirdMonthInfantsBFEverNowStatisticsRow() As uspGetThirdMonthInfantsBFEverNowStatisticsRow
            Return CType(Me.NewRow,uspGetThirdMonthInfantsBFEverNowStatisticsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uspGetThirdMonthInfantsBFEverNowStatisticsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uspGetThirdMonthInfantsBFEverNowStatisticsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.uspGetThirdMonthInfantsBFEverNowStatisticsRowChangedEvent) Is Nothing) Then
                RaiseEvent uspGetThirdMonthInfantsBFEverNowStatisticsRowChanged(Me, New uspGetThirdMonthInfantsBFEverNowStatisticsRowChangeEvent(CType(e.Row,uspGetThirdMonthInfantsBFEverNowStatisticsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.uspGetThirdMonthInfantsBFEverNowStatisticsRowChangingEvent) Is Nothing) Then
                RaiseEvent uspGetThirdMonthInfantsBFEverNowStatisticsRowChanging(Me, New uspGetThirdMonthInfantsBFEverNowStatisticsRowChangeEvent(CType(e.Row,uspGetThirdMonthInfantsBFEverNowStatisticsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.uspGetThirdMonthInfantsBFEverNowStatisticsRowDeletedEvent) Is Nothing) Then
                RaiseEvent uspGetThirdMonthInfantsBFEverNowStatisticsRowDeleted(Me, New uspGetThirdMonthInfantsBFEverNowStatisticsRowChangeEvent(CType(e.Row,uspGetThirdMonthInfantsBFEverNowStatisticsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.uspGetThirdMonthInfantsBFEverNowStatisticsRowDeletingEvent) Is Nothing) Then
                RaiseEvent uspGetThirdMonthInfantsBFEverNowStatisticsRowDeleting(Me, New uspGetThirdMonthInfantsBFEverNowStatisticsRowChangeEvent(CType(e.Row,uspGetThirdMonthInfantsBFEverNowStatisticsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveuspGetThirdMonthInfantsBFEverNowStatisticsRow(ByVal row As uspGetThirdMonthInfantsBFEverNowStatisticsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsThirdMonthInfantsBFEverNowStatistics = New dsThirdMonthInfantsBFEverNowStatistics()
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
            attribute2.FixedValue = "ThirdMonthInfantsBFEverNowStatisticsDataTable"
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
    Public Class uspGetThirdMonthInfantsBFEverNowStatisticsRow
        Inherits Global.System.Data.DataRow
        
        Private tableThirdMonthInfantsBFEverNowStatistics As ThirdMonthInfantsBFEverNowStatisticsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableThirdMonthInfantsBFEverNowStatistics = CType(Me.Table,ThirdMonthInfantsBFEverNowStatisticsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GRANTEEID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableThirdMonthInfantsBFEverNowStatistics.GRANTEEIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GRANTEEID' in table 'uspGetThirdMonthInfantsBFEverNowStatistics'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThirdMonthInfantsBFEverNowStatistics.GRANTEEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LOCALAGENCYID() As String
            Get
                Try 
                    Return CType(Me(Me.tableThirdMonthInfantsBFEverNowStatistics.LOCALAGENCYIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LOCALAGENCYID' in table 'uspGetThirdMonthInfantsBFEverNowStat"& _ 
                            "istics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThirdMonthInfantsBFEverNowStatistics.LOCALAGENCYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YESORNO() As String
            Get
                Try 
                    Return CType(Me(Me.tableThirdMonthInfantsBFEverNowStatistics.YESORNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'YESORNO' in table 'uspGetThirdMonthInfantsBFEverNowStatistic"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThirdMonthInfantsBFEverNowStatistics.YESORNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGE3RDMONTHEVERBF() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGE3RDMONTHEVERBF' in table 'uspGetThirdMonthInfantsBFEverNowS"& _ 
                            "tatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGE3RDMONTHEVERBFPCT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFPCTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGE3RDMONTHEVERBFPCT' in table 'uspGetThirdMonthInfantsBFEverN"& _ 
                            "owStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFPCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGE3RDMONTHEVERBFCURBF() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFCURBFColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGE3RDMONTHEVERBFCURBF' in table 'uspGetThirdMonthInfantsBFEve"& _ 
                            "rNowStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFCURBFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGE3RDMONTHEVERBFCURBFPCT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFCURBFPCTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGE3RDMONTHEVERBFCURBFPCT' in table 'uspGetThirdMonthInfantsB"& _ 
                            "FEverNowStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFCURBFPCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableThirdMonthInfantsBFEverNowStatistics.NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NAME' in table 'uspGetThirdMonthInfantsBFEverNowStatistics' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThirdMonthInfantsBFEverNowStatistics.NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SORTORDER() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableThirdMonthInfantsBFEverNowStatistics.SORTORDERColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SORTORDER' in table 'uspGetThirdMonthInfantsBFEverNowStatisti"& _ 
                            "cs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableThirdMonthInfantsBFEverNowStatistics.SORTORDERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGRANTEEIDNull() As Boolean
            Return Me.IsNull(Me.tableThirdMonthInfantsBFEverNowStatistics.GRANTEEIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGRANTEEIDNull()
            Me(Me.tableThirdMonthInfantsBFEverNowStatistics.GRANTEEIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLOCALAGENCYIDNull() As Boolean
            Return Me.IsNull(Me.tableThirdMonthInfantsBFEverNowStatistics.LOCALAGENCYIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLOCALAGENCYIDNull()
            Me(Me.tableThirdMonthInfantsBFEverNowStatistics.LOCALAGENCYIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsYESORNONull() As Boolean
            Return Me.IsNull(Me.tableThirdMonthInfantsBFEverNowStatistics.YESORNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetYESORNONull()
            Me(Me.tableThirdMonthInfantsBFEverNowStatistics.YESORNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGE3RDMONTHEVERBFNull() As Boolean
            Return Me.IsNull(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGE3RDMONTHEVERBFNull()
            Me(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGE3RDMONTHEVERBFPCTNull() As Boolean
            Return Me.IsNull(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFPCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGE3RDMONTHEVERBFPCTNull()
            Me(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFPCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGE3RDMONTHEVERBFCURBFNull() As Boolean
            Return Me.IsNull(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFCURBFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGE3RDMONTHEVERBFCURBFNull()
            Me(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFCURBFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGE3RDMONTHEVERBFCURBFPCTNull() As Boolean
            Return Me.IsNull(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFCURBFPCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGE3RDMONTHEVERBFCURBFPCTNull()
            Me(Me.tableThirdMonthInfantsBFEverNowStatistics.AGE3RDMONTHEVERBFCURBFPCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNAMENull() As Boolean
            Return Me.IsNull(Me.tableThirdMonthInfantsBFEverNowStatistics.NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNAMENull()
            Me(Me.tableThirdMonthInfantsBFEverNowStatistics.NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSORTORDERNull() As Boolean
            Return Me.IsNull(Me.tableThirdMonthInfantsBFEverNowStatistics.SORTORDERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSORTORDERNull()
            Me(Me.tableThirdMonthInfantsBFEverNowStatistics.SORTORDERColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class uspGetThirdMonthInfantsBFEverNowStatisticsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As uspGetThirdMonthInfantsBFEverNowStatisticsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As uspGetThirdMonthInfantsBFEverNowStatisticsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As uspGetThirdMonthInfantsBFEverNowStatisticsRow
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
