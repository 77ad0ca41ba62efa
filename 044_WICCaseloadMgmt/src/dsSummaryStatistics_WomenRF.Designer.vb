Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.ToolboxItem(True),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsSummaryStatistics_WomenRF"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsSummaryStatistics_WomenRF
    Inherits Global.System.Data.DataSet
    
    Private tableuspSummaryStatistics_WomenRF As uspSummaryStatistics_WomenRFDataTable
    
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
            If (Not (ds.Tables("uspSummaryStatistics_WomenRF")) Is Nothing) Then
                MyBase.Tables.Add(New uspSummaryStatistics_WomenRFDataTable(ds.Tables("uspSummaryStatistics_WomenRF")))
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
    Public ReadOnly Property SummaryStatisticsSupplemental() As uspSummaryStatistics_WomenRFDataTable
        Get
            Return Me.tableuspSummaryStatistics_WomenRF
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
        Dim cln As dsSummaryStatistics_WomenRF = CType(MyBase.Clone,dsSummaryStatistics_WomenRF)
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
            If (Not (ds.Tables("uspSummaryStatistics_WomenRF")) Is Nothing) Then
                MyBase.Tables.Add(New uspSummaryStatistics_WomenRFDataTable(ds.Tables("uspSummaryStatistics_WomenRF")))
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
        Me.tableuspSummaryStatistics_WomenRF = CType(MyBase.Tables("uspSummaryStatistics_WomenRF"),uspSummaryStatistics_WomenRFDataTable)
        If (initTable = true) Then
            If (Not (Me.tableuspSummaryStatistics_WomenRF) Is Nothing) Then
                Me.tableuspSummaryStatistics_WomenRF.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsSummaryStatistics_WomenRF"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsSummaryStatistics_WomenRF.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableuspSummaryStatistics_WomenRF = New uspSummaryStatistics_WomenRFDataTable()
        MyBase.Tables.Add(Me.tableuspSummaryStatistics_WomenRF)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuspSummaryStatistics_WomenRF() As Boolean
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
        Dim ds As dsSummaryStatistics_WomenRF = New dsSummaryStatistics_WomenRF()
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
    
    Public Delegate Sub uspSummaryStatistics_WomenRFRowChangeEventHandler(ByVal sender As Object, ByVal e As uspSummaryStatistics_WomenRFRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class uspSummaryStatistics_WomenRFDataTable
        Inherits Global.System.Data.TypedTableBase(Of uspSummaryStatistics_WomenRFRow)
        
        Private columnStateName As Global.System.Data.DataColumn
        
        Private columnLocalAgencyID As Global.System.Data.DataColumn
        
        Private columnLocalAgencyDesc As Global.System.Data.DataColumn
        
        Private columnLocalClinicID As Global.System.Data.DataColumn
        
        Private columnLocalClinicDesc As Global.System.Data.DataColumn
        
        Private columnRiskFactor As Global.System.Data.DataColumn
        
        Private columnRiskFactorDesc As Global.System.Data.DataColumn
        
        Private columnDIV As Global.System.Data.DataColumn
        
        Private columnBFCount As Global.System.Data.DataColumn
        
        Private columnNonBFCount As Global.System.Data.DataColumn
        
        Private columnPregCount As Global.System.Data.DataColumn
        
        Private columnAge15Years As Global.System.Data.DataColumn
        
        Private columnAge15To18Years As Global.System.Data.DataColumn
        
        Private columnAge18To35Years As Global.System.Data.DataColumn
        
        Private columnAge35Years As Global.System.Data.DataColumn
        
        Private columnAgencyRecCount As Global.System.Data.DataColumn
        
        Private columnReportTotal As Global.System.Data.DataColumn
        
        Private columnClinicLineTotal As Global.System.Data.DataColumn
        
        Private columnWomenClinicPct As Global.System.Data.DataColumn
        
        Private columnWomenAgencyPct As Global.System.Data.DataColumn
        
        Private columnWomenStatePct As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "uspSummaryStatistics_WomenRF"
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
        Public ReadOnly Property BFCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBFCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonBFCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonBFCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PregCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPregCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age15YearsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge15Years
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age15To18YearsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge15To18Years
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age18To35YearsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge18To35Years
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age35YearsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge35Years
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
        Public ReadOnly Property ClinicLineTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicLineTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomenClinicPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomenClinicPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomenAgencyPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomenAgencyPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomenStatePctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomenStatePct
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As uspSummaryStatistics_WomenRFRow
            Get
                Return CType(Me.Rows(index),uspSummaryStatistics_WomenRFRow)
            End Get
        End Property
        
        Public Event uspSummaryStatistics_WomenRFRowChanging As uspSummaryStatistics_WomenRFRowChangeEventHandler
        
        Public Event uspSummaryStatistics_WomenRFRowChanged As uspSummaryStatistics_WomenRFRowChangeEventHandler
        
        Public Event uspSummaryStatistics_WomenRFRowDeleting As uspSummaryStatistics_WomenRFRowChangeEventHandler
        
        Public Event uspSummaryStatistics_WomenRFRowDeleted As uspSummaryStatistics_WomenRFRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdduspSummaryStatistics_WomenRFRow(ByVal row As uspSummaryStatistics_WomenRFRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdduspSummaryStatistics_WomenRFRow( _
                    ByVal StateName As String,  _
                    ByVal LocalAgencyID As String,  _
                    ByVal LocalAgencyDesc As String,  _
                    ByVal LocalClinicID As String,  _
                    ByVal LocalClinicDesc As String,  _
                    ByVal RiskFactor As String,  _
                    ByVal RiskFactorDesc As String,  _
                    ByVal DIV As String,  _
                    ByVal BFCount As Integer,  _
                    ByVal NonBFCount As Integer,  _
                    ByVal PregCount As Integer,  _
                    ByVal Age15Years As Integer,  _
                    ByVal Age15To18Years As Integer,  _
                    ByVal Age18To35Years As Integer,  _
                    ByVal Age35Years As Integer,  _
                    ByVal AgencyRecCount As Integer,  _
                    ByVal ReportTotal As Integer,  _
                    ByVal ClinicLineTotal As Integer,  _
                    ByVal WomenClinicPct As String,  _
                    ByVal WomenAgencyPct As String,  _
                    ByVal WomenStatePct As String) As uspSummaryStatistics_WomenRFRow
            Dim row As uspSummaryStatistics_WomenRFRow = CType(Me.NewRow,uspSummaryStatistics_WomenRFRow)
            Dim columnValuesArray() As Object = New Object() {StateName, LocalAgencyID, LocalAgencyDesc, LocalClinicID, LocalClinicDesc, RiskFactor, RiskFactorDesc, DIV, BFCount, NonBFCount, PregCount, Age15Years, Age15To18Years, Age18To35Years, Age35Years, AgencyRecCount, ReportTotal, ClinicLineTotal, WomenClinicPct, WomenAgencyPct, WomenStatePct}
            row.ItemArray = columnValuesArray
            Me.Rows.Add(row)
            Return row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As uspSummaryStatistics_WomenRFDataTable = CType(MyBase.Clone,uspSummaryStatistics_WomenRFDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New uspSummaryStatistics_WomenRFDataTable()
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
            Me.columnBFCount = MyBase.Columns("BFCount")
            Me.columnNonBFCount = MyBase.Columns("NonBFCount")
            Me.columnPregCount = MyBase.Columns("PregCount")
            Me.columnAge15Years = MyBase.Columns("Age15Years")
            Me.columnAge15To18Years = MyBase.Columns("Age15To18Years")
            Me.columnAge18To35Years = MyBase.Columns("Age18To35Years")
            Me.columnAge35Years = MyBase.Columns("Age35Years")
            Me.columnAgencyRecCount = MyBase.Columns("AgencyRecCount")
            Me.columnReportTotal = MyBase.Columns("ReportTotal")
            Me.columnClinicLineTotal = MyBase.Columns("ClinicLineTotal")
            Me.columnWomenClinicPct = MyBase.Columns("WomenClinicPct")
            Me.columnWomenAgencyPct = MyBase.Columns("WomenAgencyPct")
            Me.columnWomenStatePct = MyBase.Columns("WomenStatePct")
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
            Me.columnBFCount = New Global.System.Data.DataColumn("BFCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBFCount)
            Me.columnNonBFCount = New Global.System.Data.DataColumn("NonBFCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonBFCount)
            Me.columnPregCount = New Global.System.Data.DataColumn("PregCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPregCount)
            Me.columnAge15Years = New Global.System.Data.DataColumn("Age15Years", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge15Years)
            Me.columnAge15To18Years = New Global.System.Data.DataColumn("Age15To18Years", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge15To18Years)
            Me.columnAge18To35Years = New Global.System.Data.DataColumn("Age18To35Years", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge18To35Years)
            Me.columnAge35Years = New Global.System.Data.DataColumn("Age35Years", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge35Years)
            Me.columnAgencyRecCount = New Global.System.Data.DataColumn("AgencyRecCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyRecCount)
            Me.columnReportTotal = New Global.System.Data.DataColumn("ReportTotal", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportTotal)
            Me.columnClinicLineTotal = New Global.System.Data.DataColumn("ClinicLineTotal", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicLineTotal)
            Me.columnWomenClinicPct = New Global.System.Data.DataColumn("WomenClinicPct", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomenClinicPct)
            Me.columnWomenAgencyPct = New Global.System.Data.DataColumn("WomenAgencyPct", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomenAgencyPct)
            Me.columnWomenStatePct = New Global.System.Data.DataColumn("WomenStatePct", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomenStatePct)
            Me.columnStateName.ReadOnly = true
            Me.columnStateName.MaxLength = 30
            Me.columnLocalAgencyID.MaxLength = 3
            Me.columnLocalAgencyDesc.MaxLength = 50
            Me.columnLocalClinicID.MaxLength = 3
            Me.columnLocalClinicDesc.MaxLength = 50
            Me.columnRiskFactor.MaxLength = 4
            Me.columnRiskFactorDesc.MaxLength = 60
            Me.columnDIV.MaxLength = 10
            Me.columnWomenClinicPct.ReadOnly = true
            Me.columnWomenClinicPct.MaxLength = 1
            Me.columnWomenAgencyPct.ReadOnly = true
            Me.columnWomenAgencyPct.MaxLength = 1
            Me.columnWomenStatePct.ReadOnly = true
            Me.columnWomenStatePct.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewuspSummaryStatistics_WomenRFRow() As uspSummaryStatistics_WomenRFRow
            Return CType(Me.NewRow,uspSummaryStatistics_WomenRFRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uspSummaryStatistics_WomenRFRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uspSummaryStatistics_WomenRFRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent uspSummaryStatistics_WomenRFRowChanged(Me, New uspSummaryStatistics_WomenRFRowChangeEvent(CType(e.Row,uspSummaryStatistics_WomenRFRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent uspSummaryStatistics_WomenRFRowChanging(Me, New uspSummaryStatistics_WomenRFRowChangeEvent(CType(e.Row,uspSummaryStatistics_WomenRFRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent uspSummaryStatistics_WomenRFRowDeleted(Me, New uspSummaryStatistics_WomenRFRowChangeEvent(CType(e.Row,uspSummaryStatistics_WomenRFRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent uspSummaryStatistics_WomenRFRowDeleting(Me, New uspSummaryStatistics_WomenRFRowChangeEvent(CType(e.Row,uspSummaryStatistics_WomenRFRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveuspSummaryStatistics_WomenRFRow(ByVal row As uspSummaryStatistics_WomenRFRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSummaryStatistics_WomenRF = New dsSummaryStatistics_WomenRF()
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
            attribute2.FixedValue = "uspSummaryStatistics_WomenRFDataTable"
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
    Partial Public Class uspSummaryStatistics_WomenRFRow
        Inherits Global.System.Data.DataRow
        
        Private tableuspSummaryStatistics_WomenRF As uspSummaryStatistics_WomenRFDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuspSummaryStatistics_WomenRF = CType(Me.Table,uspSummaryStatistics_WomenRFDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateName() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.StateNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateName' in table 'uspSummaryStatistics_WomenRF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.StateNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocalAgencyID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.LocalAgencyIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocalAgencyID' in table 'uspSummaryStatistics_WomenRF' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.LocalAgencyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocalAgencyDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.LocalAgencyDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocalAgencyDesc' in table 'uspSummaryStatistics_WomenRF' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.LocalAgencyDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocalClinicID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.LocalClinicIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocalClinicID' in table 'uspSummaryStatistics_WomenRF' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.LocalClinicIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocalClinicDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.LocalClinicDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocalClinicDesc' in table 'uspSummaryStatistics_WomenRF' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.LocalClinicDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RiskFactor() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.RiskFactorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RiskFactor' in table 'uspSummaryStatistics_WomenRF' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.RiskFactorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RiskFactorDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.RiskFactorDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RiskFactorDesc' in table 'uspSummaryStatistics_WomenRF' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.RiskFactorDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DIV() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.DIVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIV' in table 'uspSummaryStatistics_WomenRF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.DIVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BFCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.BFCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BFCount' in table 'uspSummaryStatistics_WomenRF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.BFCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonBFCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.NonBFCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonBFCount' in table 'uspSummaryStatistics_WomenRF' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.NonBFCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PregCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.PregCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PregCount' in table 'uspSummaryStatistics_WomenRF' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.PregCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age15Years() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.Age15YearsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age15Years' in table 'uspSummaryStatistics_WomenRF' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.Age15YearsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age15To18Years() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.Age15To18YearsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age15To18Years' in table 'uspSummaryStatistics_WomenRF' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.Age15To18YearsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age18To35Years() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.Age18To35YearsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age18To35Years' in table 'uspSummaryStatistics_WomenRF' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.Age18To35YearsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age35Years() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.Age35YearsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age35Years' in table 'uspSummaryStatistics_WomenRF' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.Age35YearsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyRecCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.AgencyRecCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyRecCount' in table 'uspSummaryStatistics_WomenRF' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.AgencyRecCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReportTotal() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.ReportTotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReportTotal' in table 'uspSummaryStatistics_WomenRF' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.ReportTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicLineTotal() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.ClinicLineTotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicLineTotal' in table 'uspSummaryStatistics_WomenRF' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.ClinicLineTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomenClinicPct() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.WomenClinicPctColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomenClinicPct' in table 'uspSummaryStatistics_WomenRF' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.WomenClinicPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomenAgencyPct() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.WomenAgencyPctColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomenAgencyPct' in table 'uspSummaryStatistics_WomenRF' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.WomenAgencyPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomenStatePct() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspSummaryStatistics_WomenRF.WomenStatePctColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomenStatePct' in table 'uspSummaryStatistics_WomenRF' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspSummaryStatistics_WomenRF.WomenStatePctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateNameNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.StateNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateNameNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.StateNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocalAgencyIDNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.LocalAgencyIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocalAgencyIDNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.LocalAgencyIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocalAgencyDescNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.LocalAgencyDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocalAgencyDescNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.LocalAgencyDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocalClinicIDNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.LocalClinicIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocalClinicIDNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.LocalClinicIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocalClinicDescNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.LocalClinicDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocalClinicDescNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.LocalClinicDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRiskFactorNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.RiskFactorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRiskFactorNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.RiskFactorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRiskFactorDescNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.RiskFactorDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRiskFactorDescNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.RiskFactorDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDIVNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.DIVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDIVNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.DIVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBFCountNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.BFCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBFCountNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.BFCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonBFCountNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.NonBFCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonBFCountNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.NonBFCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPregCountNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.PregCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPregCountNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.PregCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge15YearsNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.Age15YearsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge15YearsNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.Age15YearsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge15To18YearsNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.Age15To18YearsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge15To18YearsNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.Age15To18YearsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge18To35YearsNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.Age18To35YearsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge18To35YearsNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.Age18To35YearsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge35YearsNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.Age35YearsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge35YearsNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.Age35YearsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyRecCountNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.AgencyRecCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyRecCountNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.AgencyRecCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReportTotalNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.ReportTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReportTotalNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.ReportTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicLineTotalNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.ClinicLineTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicLineTotalNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.ClinicLineTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomenClinicPctNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.WomenClinicPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomenClinicPctNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.WomenClinicPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomenAgencyPctNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.WomenAgencyPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomenAgencyPctNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.WomenAgencyPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomenStatePctNull() As Boolean
            Return Me.IsNull(Me.tableuspSummaryStatistics_WomenRF.WomenStatePctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomenStatePctNull()
            Me(Me.tableuspSummaryStatistics_WomenRF.WomenStatePctColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class uspSummaryStatistics_WomenRFRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As uspSummaryStatistics_WomenRFRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As uspSummaryStatistics_WomenRFRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As uspSummaryStatistics_WomenRFRow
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
