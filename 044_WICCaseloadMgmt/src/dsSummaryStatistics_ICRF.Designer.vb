'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsSummaryStatistics_ICRF"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsSummaryStatistics_ICRF
    Inherits Global.System.Data.DataSet
    
    Private tableuspSummaryStatistics_ICRF As uspSummaryStatistics_ICRFDataTable
    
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
            If (Not (ds.Tables("uspSummaryStatistics_ICRF")) Is Nothing) Then
                MyBase.Tables.Add(New uspSummaryStatistics_ICRFDataTable(ds.Tables("uspSummaryStatistics_ICRF")))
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
    Public ReadOnly Property SummaryStatisticsSupplemental() As uspSummaryStatistics_ICRFDataTable
        Get
            Return Me.tableuspSummaryStatistics_ICRF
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
        Dim cln As dsSummaryStatistics_ICRF = CType(MyBase.Clone,dsSummaryStatistics_ICRF)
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
            If (Not (ds.Tables("uspSummaryStatistics_ICRF")) Is Nothing) Then
                MyBase.Tables.Add(New uspSummaryStatistics_ICRFDataTable(ds.Tables("uspSummaryStatistics_ICRF")))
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
        Me.tableuspSummaryStatistics_ICRF = CType(MyBase.Tables("uspSummaryStatistics_ICRF"),uspSummaryStatistics_ICRFDataTable)
        If (initTable = true) Then
            If (Not (Me.tableuspSummaryStatistics_ICRF) Is Nothing) Then
                Me.tableuspSummaryStatistics_ICRF.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsSummaryStatistics_ICRF"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsSummaryStatistics_ICRF.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableuspSummaryStatistics_ICRF = New uspSummaryStatistics_ICRFDataTable()
        MyBase.Tables.Add(Me.tableuspSummaryStatistics_ICRF)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuspSummaryStatistics_ICRF() As Boolean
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
        Dim ds As dsSummaryStatistics_ICRF = New dsSummaryStatistics_ICRF()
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
    
    Public Delegate Sub uspSummaryStatistics_ICRFRowChangeEventHandler(ByVal sender As Object, ByVal e As uspSummaryStatistics_ICRFRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class uspSummaryStatistics_ICRFDataTable
        Inherits Global.System.Data.TypedTableBase(Of uspSummaryStatistics_ICRFRow)
        
        Private columnStateName As Global.System.Data.DataColumn
        
        Private columnLocalAgencyID As Global.System.Data.DataColumn
        
        Private columnLocalAgencyDesc As Global.System.Data.DataColumn
        
        Private columnLocalClinicID As Global.System.Data.DataColumn
        
        Private columnLocalClinicDesc As Global.System.Data.DataColumn
        
        Private columnRiskFactor As Global.System.Data.DataColumn
        
        Private columnRiskFactorDesc As Global.System.Data.DataColumn
        
        Private columnDIV As Global.System.Data.DataColumn
        
        Private columnInfantCount As Global.System.Data.DataColumn
        
        Private columnChild12Count As Global.System.Data.DataColumn
        
        Private columnChild13Count As Global.System.Data.DataColumn
        
        Private columnChild25Count As Global.System.Data.DataColumn
        
        Private columnAge12Months As Global.System.Data.DataColumn
        
        Private columnAge12To18Months As Global.System.Data.DataColumn
        
        Private columnAge18To24Months As Global.System.Data.DataColumn
        
        Private columnAge24To30Months As Global.System.Data.DataColumn
        
        Private columnAge30To36Months As Global.System.Data.DataColumn
        
        Private columnAge36To48Months As Global.System.Data.DataColumn
        
        Private columnAge48To60Months As Global.System.Data.DataColumn
        
        Private columnAgencyRecCount As Global.System.Data.DataColumn
        
        Private columnReportTotal As Global.System.Data.DataColumn
        
        Private columnClinicPct As Global.System.Data.DataColumn
        
        Private columnAgencyPct As Global.System.Data.DataColumn
        
        Private columnStatePct As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "uspSummaryStatistics_ICRF"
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
        Public ReadOnly Property StateNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LocalAgencyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocalAgencyID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LocalAgencyDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocalAgencyDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LocalClinicIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocalClinicID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LocalClinicDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocalClinicDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RiskFactorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRiskFactor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RiskFactorDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRiskFactorDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DIVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InfantCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInfantCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Child12CountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChild12Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Child13CountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChild13Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Child25CountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChild25Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age12MonthsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge12Months
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age12To18MonthsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge12To18Months
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age18To24MonthsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge18To24Months
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age24To30MonthsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge24To30Months
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age30To36MonthsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge30To36Months
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age36To48MonthsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge36To48Months
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age48To60MonthsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge48To60Months
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgencyRecCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyRecCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReportTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgencyPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatePctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatePct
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As uspSummaryStatistics_ICRFRow
            Get
                Return CType(Me.Rows(index),uspSummaryStatistics_ICRFRow)
            End Get
        End Property
        
        Public Event uspSummaryStatistics_ICRFRowChanging As uspSummaryStatistics_ICRFRowChangeEventHandler
        
        Public Event uspSummaryStatistics_ICRFRowChanged As uspSummaryStatistics_ICRFRowChangeEventHandler
        
        Public Event uspSummaryStatistics_ICRFRowDeleting As uspSummaryStatistics_ICRFRowChangeEventHandler
        
        Public Event uspSummaryStatistics_ICRFRowDeleted As uspSummaryStatistics_ICRFRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdduspSummaryStatistics_ICRFRow(ByVal row As uspSummaryStatistics_ICRFRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdduspSummaryStatistics_ICRFRow( _
                    ByVal StateName As String,  _
                    ByVal LocalAgencyID As String,  _
                    ByVal LocalAgencyDesc As String,  _
                    ByVal LocalClinicID As String,  _
                    ByVal LocalClinicDesc As String,  _
                    ByVal RiskFactor As String,  _
                    ByVal RiskFactorDesc As String,  _
                    ByVal DIV As String,  _
                    ByVal InfantCount As Integer,  _
                    ByVal Child12Count As Integer,  _
                    ByVal Child13Count As Integer,  _
                    ByVal Child25Count As Integer,  _
                    ByVal Age12Months As Integer,  _
                    ByVal Age12To18Months As Integer,  _
                    ByVal Age18To24Months As Integer,  _
                    ByVal Age24To30Months As Integer,  _
                    ByVal Age30To36Months As Integer,  _
                    ByVal Age36To48Months As Integer,  _
                    ByVal Age48To60Months As Integer,  _
                    ByVal AgencyRecCount As Integer,  _
                    ByVal ReportTotal As Integer,  _
                    ByVal ClinicPct As String,  _
                    ByVal AgencyPct As String,  _
                    ByVal StatePct As String) As uspSummaryStatistics_ICRFRow
            Dim rowuspSummaryStatistics_ICRFRow As uspSummaryStatistics_ICRFRow = CType(Me.NewRow,uspSummaryStatistics_ICRFRow)
            Dim columnValuesArray() As Object = New Object() {StateName, LocalAgencyID, LocalAgencyDesc, LocalClinicID, LocalClinicDesc, RiskFactor, RiskFactorDesc, DIV, InfantCount, Child12Count, Child13Count, Child25Count, Age12Months, Age12To18Months, Age18To24Months, Age24To30Months, Age30To36Months, Age36To48Months, Age48To60Months, AgencyRecCount, ReportTotal, ClinicPct, AgencyPct, StatePct}
            rowuspSummaryStatistics_ICRFRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowuspSummaryStatistics_ICRFRow)
            Return rowuspSummaryStatistics_ICRFRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As uspSummaryStatistics_ICRFDataTable = CType(MyBase.Clone,uspSummaryStatistics_ICRFDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New uspSummaryStatistics_ICRFDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnStateName = MyBase.Columns("StateName")
            Me.columnLocalAgencyID = MyBase.Columns("LocalAgencyID")
            Me.columnLocalAgencyDesc = MyBase.Columns("LocalAgencyDesc")
            Me.columnLocalClinicID = MyBase.Columns("LocalClinicID")
            Me.columnLocalClinicDesc = MyBase.Columns("LocalClinicDesc")
            Me.columnRiskFactor = MyBase.Columns("RiskFactor")
            Me.columnRiskFactorDesc = MyBase.Columns("RiskFactorDesc")
            Me.columnDIV = MyBase.Columns("DIV")
            Me.columnInfantCount = MyBase.Columns("InfantCount")
            Me.columnChild12Count = MyBase.Columns("Child12Count")
            Me.columnChild13Count = MyBase.Columns("Child13Count")
            Me.columnChild25Count = MyBase.Columns("Child25Count")
            Me.columnAge12Months = MyBase.Columns("Age12Months")
            Me.columnAge12To18Months = MyBase.Columns("Age12To18Months")
            Me.columnAge18To24Months = MyBase.Columns("Age18To24Months")
            Me.columnAge24To30Months = MyBase.Columns("Age24To30Months")
            Me.columnAge30To36Months = MyBase.Columns("Age30To36Months")
            Me.columnAge36To48Months = MyBase.Columns("Age36To48Months")
            Me.columnAge48To60Months = MyBase.Columns("Age48To60Months")
            Me.columnAgencyRecCount = MyBase.Columns("AgencyRecCount")
            Me.columnReportTotal = MyBase.Columns("ReportTotal")
            Me.columnClinicPct = MyBase.Columns("ClinicPct")
            Me.columnAgencyPct = MyBase.Columns("AgencyPct")
            Me.columnStatePct = MyBase.Columns("StatePct")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnStateName = New Global.System.Data.DataColumn("StateName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateName)
            Me.columnLocalAgencyID = New Global.System.Data.DataColumn("LocalAgencyID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocalAgencyID)
            Me.columnLocalAgencyDesc = New Global.System.Data.DataColumn("LocalAgencyDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocalAgencyDesc)
            Me.columnLocalClinicID = New Global.System.Data.DataColumn("LocalClinicID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocalClinicID)
            Me.columnLocalClinicDesc = New Global.System.Data.DataColumn("LocalClinicDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocalClinicDesc)
            Me.columnRiskFactor = New Global.System.Data.DataColumn("RiskFactor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRiskFactor)
            Me.columnRiskFactorDesc = New Global.System.Data.DataColumn("RiskFactorDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRiskFactorDesc)
            Me.columnDIV = New Global.System.Data.DataColumn("DIV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIV)
            Me.columnInfantCount = New Global.System.Data.DataColumn("InfantCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInfantCount)
            Me.columnChild12Count = New Global.System.Data.DataColumn("Child12Count", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChild12Count)
            Me.columnChild13Count = New Global.System.Data.DataColumn("Child13Count", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChild13Count)
            Me.columnChild25Count = New Global.System.Data.DataColumn("Child25Count", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChild25Count)
            Me.columnAge12Months = New Global.System.Data.DataColumn("Age12Months", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge12Months)
            Me.columnAge12To18Months = New Global.System.Data.DataColumn("Age12To18Months", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge12To18Months)
            Me.columnAge18To24Months = New Global.System.Data.DataColumn("Age18To24Months", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge18To24Months)
            Me.columnAge24To30Months = New Global.System.Data.DataColumn("Age24To30Months", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge24To30Months)
            Me.columnAge30To36Months = New Global.System.Data.DataColumn("Age30To36Months", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge30To36Months)
            Me.columnAge36To48Months = New Global.System.Data.DataColumn("Age36To48Months", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge36To48Months)
            Me.columnAge48To60Months = New Global.System.Data.DataColumn("Age48To60Months", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge48To60Months)
            Me.columnAgencyRecCount = New Global.System.Data.DataColumn("AgencyRecCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyRecCount)
            Me.columnReportTotal = New Global.System.Data.DataColumn("ReportTotal", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportTotal)
            Me.columnClinicPct = New Global.System.Data.DataColumn("ClinicPct", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicPct)
            Me.columnAgencyPct = New Global.System.Data.DataColumn("AgencyPct", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyPct)
            Me.columnStatePct = New Global.System.Data.DataColumn("StatePct", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatePct)
            Me.columnStateName.ReadOnly = true
            Me.columnStateName.MaxLength = 30
            Me.columnLocalAgencyID.MaxLength = 3
            Me.columnLocalAgencyDesc.MaxLength = 50
            Me.columnLocalClinicID.MaxLength = 3
            Me.columnLocalClinicDesc.MaxLength = 50
            Me.columnRiskFactor.MaxLength = 4
            Me.columnRiskFactorDesc.MaxLength = 60
            Me.columnDIV.MaxLength = 10
            Me.columnClinicPct.ReadOnly = true
            Me.columnClinicPct.MaxLength = 12
            Me.columnAgencyPct.ReadOnly = true
            Me.columnAgencyPct.MaxLength = 12
            Me.columnStatePct.ReadOnly = true
            Me.columnStatePct.MaxLength = 12
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewuspSummaryStatistics_ICRFRow() As uspSummaryStatistics_ICRFRow
            Return CType(Me.NewRow,uspSummaryStatistics_ICRFRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uspSummaryStatistics_ICRFRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uspSummaryStatistics_ICRFRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.uspSummaryStatistics_ICRFRowChangedEvent) Is Nothing) Then
                RaiseEvent uspSummaryStatistics_ICRFRowChanged(Me, New uspSummaryStatistics_ICRFRowChangeEvent(CType(e.Row,uspSummaryStatistics_ICRFRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.uspSummaryStatistics_ICRFRowChangingEvent) Is Nothing) Then
                RaiseEvent uspSummaryStatistics_ICRFRowChanging(Me, New uspSummaryStatistics_ICRFRowChangeEvent(CType(e.Row,uspSummaryStatistics_ICRFRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.uspSummaryStatistics_ICRFRowDeletedEvent) Is Nothing) Then
                RaiseEvent uspSummaryStatistics_ICRFRowDeleted(Me, New uspSummaryStatistics_ICRFRowChangeEvent(CType(e.Row,uspSummaryStatistics_ICRFRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.uspSummaryStatistics_ICRFRowDeletingEvent) Is Nothing) Then
                RaiseEvent uspSummaryStatistics_ICRFRowDeleting(Me, New uspSummaryStatistics_ICRFRowChangeEvent(CType(e.Row,uspSummaryStatistics_ICRFRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveuspSummaryStatistics_ICRFRow(ByVal row As uspSummaryStatistics_ICRFRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSummaryStatistics_ICRF = New dsSummaryStatistics_ICRF()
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
            attribute2.FixedValue = "uspSummaryStatistics_ICRFDataTable"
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
    Public Class uspSummaryStatistics_ICRFRow
        Inherits Global.System.Data.DataRow
        
        Private tableuspSummaryStatistics_ICRF As uspSummaryStatistics_ICRFDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuspSummaryStatistics_ICRF = CType(Me.Table,uspSummaryStatistics_ICRFDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateName() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.StateNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateName' in table 'uspSummaryStatistics_ICRF' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.StateNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocalAgencyID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.LocalAgencyIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocalAgencyID' in table 'uspSummaryStatistics_ICRF' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.LocalAgencyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocalAgencyDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.LocalAgencyDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocalAgencyDesc' in table 'uspSummaryStatistics_ICRF' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.LocalAgencyDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocalClinicID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.LocalClinicIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocalClinicID' in table 'uspSummaryStatistics_ICRF' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.LocalClinicIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocalClinicDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.LocalClinicDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocalClinicDesc' in table 'uspSummaryStatistics_ICRF' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.LocalClinicDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RiskFactor() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.RiskFactorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RiskFactor' in table 'uspSummaryStatistics_ICRF' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.RiskFactorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RiskFactorDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.RiskFactorDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RiskFactorDesc' in table 'uspSummaryStatistics_ICRF' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.RiskFactorDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DIV() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.DIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIV' in table 'uspSummaryStatistics_ICRF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.DIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InfantCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.InfantCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InfantCount' in table 'uspSummaryStatistics_ICRF' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.InfantCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Child12Count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.Child12CountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Child12Count' in table 'uspSummaryStatistics_ICRF' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.Child12CountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Child13Count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.Child13CountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Child13Count' in table 'uspSummaryStatistics_ICRF' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.Child13CountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Child25Count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.Child25CountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Child25Count' in table 'uspSummaryStatistics_ICRF' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.Child25CountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age12Months() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.Age12MonthsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age12Months' in table 'uspSummaryStatistics_ICRF' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.Age12MonthsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age12To18Months() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.Age12To18MonthsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age12To18Months' in table 'uspSummaryStatistics_ICRF' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.Age12To18MonthsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age18To24Months() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.Age18To24MonthsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age18To24Months' in table 'uspSummaryStatistics_ICRF' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.Age18To24MonthsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age24To30Months() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.Age24To30MonthsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age24To30Months' in table 'uspSummaryStatistics_ICRF' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.Age24To30MonthsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age30To36Months() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.Age30To36MonthsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age30To36Months' in table 'uspSummaryStatistics_ICRF' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.Age30To36MonthsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age36To48Months() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.Age36To48MonthsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age36To48Months' in table 'uspSummaryStatistics_ICRF' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.Age36To48MonthsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age48To60Months() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.Age48To60MonthsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age48To60Months' in table 'uspSummaryStatistics_ICRF' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.Age48To60MonthsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyRecCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.AgencyRecCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyRecCount' in table 'uspSummaryStatistics_ICRF' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.AgencyRecCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReportTotal() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.ReportTotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReportTotal' in table 'uspSummaryStatistics_ICRF' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.ReportTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicPct() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.ClinicPctColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicPct' in table 'uspSummaryStatistics_ICRF' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.ClinicPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyPct() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.AgencyPctColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyPct' in table 'uspSummaryStatistics_ICRF' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.AgencyPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StatePct() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_ICRF.StatePctColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatePct' in table 'uspSummaryStatistics_ICRF' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_ICRF.StatePctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateNameNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.StateNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateNameNull()
            Me(Me.tableuspSummaryStatistics_ICRF.StateNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocalAgencyIDNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.LocalAgencyIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocalAgencyIDNull()
            Me(Me.tableuspSummaryStatistics_ICRF.LocalAgencyIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocalAgencyDescNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.LocalAgencyDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocalAgencyDescNull()
            Me(Me.tableuspSummaryStatistics_ICRF.LocalAgencyDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocalClinicIDNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.LocalClinicIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocalClinicIDNull()
            Me(Me.tableuspSummaryStatistics_ICRF.LocalClinicIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocalClinicDescNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.LocalClinicDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocalClinicDescNull()
            Me(Me.tableuspSummaryStatistics_ICRF.LocalClinicDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRiskFactorNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.RiskFactorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRiskFactorNull()
            Me(Me.tableuspSummaryStatistics_ICRF.RiskFactorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRiskFactorDescNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.RiskFactorDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRiskFactorDescNull()
            Me(Me.tableuspSummaryStatistics_ICRF.RiskFactorDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDIVNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.DIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDIVNull()
            Me(Me.tableuspSummaryStatistics_ICRF.DIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInfantCountNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.InfantCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInfantCountNull()
            Me(Me.tableuspSummaryStatistics_ICRF.InfantCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChild12CountNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.Child12CountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChild12CountNull()
            Me(Me.tableuspSummaryStatistics_ICRF.Child12CountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChild13CountNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.Child13CountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChild13CountNull()
            Me(Me.tableuspSummaryStatistics_ICRF.Child13CountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChild25CountNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.Child25CountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChild25CountNull()
            Me(Me.tableuspSummaryStatistics_ICRF.Child25CountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge12MonthsNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.Age12MonthsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge12MonthsNull()
            Me(Me.tableuspSummaryStatistics_ICRF.Age12MonthsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge12To18MonthsNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.Age12To18MonthsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge12To18MonthsNull()
            Me(Me.tableuspSummaryStatistics_ICRF.Age12To18MonthsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge18To24MonthsNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.Age18To24MonthsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge18To24MonthsNull()
            Me(Me.tableuspSummaryStatistics_ICRF.Age18To24MonthsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge24To30MonthsNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.Age24To30MonthsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge24To30MonthsNull()
            Me(Me.tableuspSummaryStatistics_ICRF.Age24To30MonthsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge30To36MonthsNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.Age30To36MonthsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge30To36MonthsNull()
            Me(Me.tableuspSummaryStatistics_ICRF.Age30To36MonthsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge36To48MonthsNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.Age36To48MonthsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge36To48MonthsNull()
            Me(Me.tableuspSummaryStatistics_ICRF.Age36To48MonthsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge48To60MonthsNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.Age48To60MonthsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge48To60MonthsNull()
            Me(Me.tableuspSummaryStatistics_ICRF.Age48To60MonthsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyRecCountNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.AgencyRecCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyRecCountNull()
            Me(Me.tableuspSummaryStatistics_ICRF.AgencyRecCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReportTotalNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.ReportTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReportTotalNull()
            Me(Me.tableuspSummaryStatistics_ICRF.ReportTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicPctNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.ClinicPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicPctNull()
            Me(Me.tableuspSummaryStatistics_ICRF.ClinicPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyPctNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.AgencyPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyPctNull()
            Me(Me.tableuspSummaryStatistics_ICRF.AgencyPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatePctNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_ICRF.StatePctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatePctNull()
            Me(Me.tableuspSummaryStatistics_ICRF.StatePctColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class uspSummaryStatistics_ICRFRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As uspSummaryStatistics_ICRFRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As uspSummaryStatistics_ICRFRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As uspSummaryStatistics_ICRFRow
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
