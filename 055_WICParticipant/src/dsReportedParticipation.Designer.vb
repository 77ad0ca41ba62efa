'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(True),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsReportedParticipation"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsReportedParticipation
    Inherits Global.System.Data.DataSet

    Private tableReportedParticipation As ReportedParticipationDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("ReportedParticipation")) Is Nothing) Then
                MyBase.Tables.Add(New ReportedParticipationDataTable(ds.Tables("ReportedParticipation")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ReportedParticipation() As ReportedParticipationDataTable
        Get
            Return Me.tableReportedParticipation
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsReportedParticipation = CType(MyBase.Clone, dsReportedParticipation)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("ReportedParticipation")) Is Nothing) Then
                MyBase.Tables.Add(New ReportedParticipationDataTable(ds.Tables("ReportedParticipation")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableReportedParticipation = CType(MyBase.Tables("ReportedParticipation"), ReportedParticipationDataTable)
        If (initTable = True) Then
            If (Not (Me.tableReportedParticipation) Is Nothing) Then
                Me.tableReportedParticipation.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "dsReportedParticipation"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsReportedParticipation.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableReportedParticipation = New ReportedParticipationDataTable()
        MyBase.Tables.Add(Me.tableReportedParticipation)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeReportedParticipation() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsReportedParticipation = New dsReportedParticipation()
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
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    Public Delegate Sub ReportedParticipationRowChangeEventHandler(ByVal sender As Object, ByVal e As ReportedParticipationRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class ReportedParticipationDataTable
        Inherits Global.System.Data.TypedTableBase(Of ReportedParticipationRow)

        Private columnGroupID As Global.System.Data.DataColumn

        Private columnGranteeID As Global.System.Data.DataColumn

        Private columnGranteeName As Global.System.Data.DataColumn

        Private columnAgencyID As Global.System.Data.DataColumn

        Private columnAgencyName As Global.System.Data.DataColumn

        Private columnServiceSiteID As Global.System.Data.DataColumn

        Private columnServiceSiteName As Global.System.Data.DataColumn

        Private columnIndent As Global.System.Data.DataColumn

        Private columnWICStatusDesc As Global.System.Data.DataColumn

        Private columnPriority As Global.System.Data.DataColumn

        Private columnOctCnt As Global.System.Data.DataColumn

        Private columnNovCnt As Global.System.Data.DataColumn

        Private columnDecCnt As Global.System.Data.DataColumn

        Private columnJanCnt As Global.System.Data.DataColumn

        Private columnFebCnt As Global.System.Data.DataColumn

        Private columnMarCnt As Global.System.Data.DataColumn

        Private columnAprCnt As Global.System.Data.DataColumn

        Private columnMayCnt As Global.System.Data.DataColumn

        Private columnJunCnt As Global.System.Data.DataColumn

        Private columnJulCnt As Global.System.Data.DataColumn

        Private columnAugCnt As Global.System.Data.DataColumn

        Private columnSepCnt As Global.System.Data.DataColumn

        Private columnAvgCnt As Global.System.Data.DataColumn

        Private columnOctPct As Global.System.Data.DataColumn

        Private columnNovPct As Global.System.Data.DataColumn

        Private columnDecPct As Global.System.Data.DataColumn

        Private columnJanPct As Global.System.Data.DataColumn

        Private columnFebPct As Global.System.Data.DataColumn

        Private columnMarPct As Global.System.Data.DataColumn

        Private columnAprPct As Global.System.Data.DataColumn

        Private columnMayPct As Global.System.Data.DataColumn

        Private columnJunPct As Global.System.Data.DataColumn

        Private columnJulPct As Global.System.Data.DataColumn

        Private columnAugPct As Global.System.Data.DataColumn

        Private columnSepPct As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "ReportedParticipation"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property GroupIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property GranteeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGranteeID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property GranteeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGranteeName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AgencyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AgencyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ServiceSiteIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSiteID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ServiceSiteNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSiteName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property IndentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndent
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property WICStatusDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICStatusDesc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PriorityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPriority
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OctCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOctCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NovCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNovCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DecCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDecCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property JanCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJanCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FebCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFebCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MarCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMarCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AprCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAprCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MayCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMayCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property JunCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJunCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property JulCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJulCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AugCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAugCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SepCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSepCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AvgCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvgCnt
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OctPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOctPct
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NovPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNovPct
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DecPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDecPct
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property JanPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJanPct
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FebPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFebPct
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MarPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMarPct
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AprPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAprPct
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MayPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMayPct
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property JunPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJunPct
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property JulPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJulPct
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AugPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAugPct
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SepPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSepPct
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ReportedParticipationRow
            Get
                Return CType(Me.Rows(index), ReportedParticipationRow)
            End Get
        End Property

        Public Event ReportedParticipationRowChanging As ReportedParticipationRowChangeEventHandler

        Public Event ReportedParticipationRowChanged As ReportedParticipationRowChangeEventHandler

        Public Event ReportedParticipationRowDeleting As ReportedParticipationRowChangeEventHandler

        Public Event ReportedParticipationRowDeleted As ReportedParticipationRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddReportedParticipationRow(ByVal row As ReportedParticipationRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddReportedParticipationRow(ByVal GroupID As String, ByVal GranteeID As String, ByVal GranteeName As String, ByVal AgencyID As String, ByVal AgencyName As String, ByVal ServiceSiteID As String, ByVal ServiceSiteName As String, ByVal Indent As Short, ByVal WICStatusDesc As String, ByVal Priority As String, ByVal OctCnt As Integer, ByVal NovCnt As Integer, ByVal DecCnt As Integer, ByVal JanCnt As Integer, ByVal FebCnt As Integer, ByVal MarCnt As Integer, ByVal AprCnt As Integer, ByVal MayCnt As Integer, ByVal JunCnt As Integer, ByVal JulCnt As Integer, ByVal AugCnt As Integer, ByVal SepCnt As Integer, ByVal AvgCnt As Single, ByVal OctPct As Single, ByVal NovPct As Single, ByVal DecPct As Single, ByVal JanPct As Single, ByVal FebPct As Single, ByVal MarPct As Single, ByVal AprPct As Single, ByVal MayPct As Single, ByVal JunPct As Single, ByVal JulPct As Single, ByVal AugPct As Single, ByVal SepPct As Single) As ReportedParticipationRow
            Dim rowReportedParticipationRow As ReportedParticipationRow = CType(Me.NewRow, ReportedParticipationRow)
            Dim columnValuesArray() As Object = New Object() {GroupID, GranteeID, GranteeName, AgencyID, AgencyName, ServiceSiteID, ServiceSiteName, Indent, WICStatusDesc, Priority, OctCnt, NovCnt, DecCnt, JanCnt, FebCnt, MarCnt, AprCnt, MayCnt, JunCnt, JulCnt, AugCnt, SepCnt, AvgCnt, OctPct, NovPct, DecPct, JanPct, FebPct, MarPct, AprPct, MayPct, JunPct, JulPct, AugPct, SepPct}
            rowReportedParticipationRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowReportedParticipationRow)
            Return rowReportedParticipationRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ReportedParticipationDataTable = CType(MyBase.Clone, ReportedParticipationDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ReportedParticipationDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnGroupID = MyBase.Columns("GroupID")
            Me.columnGranteeID = MyBase.Columns("GranteeID")
            Me.columnGranteeName = MyBase.Columns("GranteeName")
            Me.columnAgencyID = MyBase.Columns("AgencyID")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnServiceSiteID = MyBase.Columns("ServiceSiteID")
            Me.columnServiceSiteName = MyBase.Columns("ServiceSiteName")
            Me.columnIndent = MyBase.Columns("Indent")
            Me.columnWICStatusDesc = MyBase.Columns("WICStatusDesc")
            Me.columnPriority = MyBase.Columns("Priority")
            Me.columnOctCnt = MyBase.Columns("OctCnt")
            Me.columnNovCnt = MyBase.Columns("NovCnt")
            Me.columnDecCnt = MyBase.Columns("DecCnt")
            Me.columnJanCnt = MyBase.Columns("JanCnt")
            Me.columnFebCnt = MyBase.Columns("FebCnt")
            Me.columnMarCnt = MyBase.Columns("MarCnt")
            Me.columnAprCnt = MyBase.Columns("AprCnt")
            Me.columnMayCnt = MyBase.Columns("MayCnt")
            Me.columnJunCnt = MyBase.Columns("JunCnt")
            Me.columnJulCnt = MyBase.Columns("JulCnt")
            Me.columnAugCnt = MyBase.Columns("AugCnt")
            Me.columnSepCnt = MyBase.Columns("SepCnt")
            Me.columnAvgCnt = MyBase.Columns("AvgCnt")
            Me.columnOctPct = MyBase.Columns("OctPct")
            Me.columnNovPct = MyBase.Columns("NovPct")
            Me.columnDecPct = MyBase.Columns("DecPct")
            Me.columnJanPct = MyBase.Columns("JanPct")
            Me.columnFebPct = MyBase.Columns("FebPct")
            Me.columnMarPct = MyBase.Columns("MarPct")
            Me.columnAprPct = MyBase.Columns("AprPct")
            Me.columnMayPct = MyBase.Columns("MayPct")
            Me.columnJunPct = MyBase.Columns("JunPct")
            Me.columnJulPct = MyBase.Columns("JulPct")
            Me.columnAugPct = MyBase.Columns("AugPct")
            Me.columnSepPct = MyBase.Columns("SepPct")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnGroupID = New Global.System.Data.DataColumn("GroupID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupID)
            Me.columnGranteeID = New Global.System.Data.DataColumn("GranteeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGranteeID)
            Me.columnGranteeName = New Global.System.Data.DataColumn("GranteeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGranteeName)
            Me.columnAgencyID = New Global.System.Data.DataColumn("AgencyID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyID)
            Me.columnAgencyName = New Global.System.Data.DataColumn("AgencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyName)
            Me.columnServiceSiteID = New Global.System.Data.DataColumn("ServiceSiteID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSiteID)
            Me.columnServiceSiteName = New Global.System.Data.DataColumn("ServiceSiteName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSiteName)
            Me.columnIndent = New Global.System.Data.DataColumn("Indent", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndent)
            Me.columnWICStatusDesc = New Global.System.Data.DataColumn("WICStatusDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICStatusDesc)
            Me.columnPriority = New Global.System.Data.DataColumn("Priority", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriority)
            Me.columnOctCnt = New Global.System.Data.DataColumn("OctCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOctCnt)
            Me.columnNovCnt = New Global.System.Data.DataColumn("NovCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovCnt)
            Me.columnDecCnt = New Global.System.Data.DataColumn("DecCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecCnt)
            Me.columnJanCnt = New Global.System.Data.DataColumn("JanCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJanCnt)
            Me.columnFebCnt = New Global.System.Data.DataColumn("FebCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFebCnt)
            Me.columnMarCnt = New Global.System.Data.DataColumn("MarCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarCnt)
            Me.columnAprCnt = New Global.System.Data.DataColumn("AprCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprCnt)
            Me.columnMayCnt = New Global.System.Data.DataColumn("MayCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMayCnt)
            Me.columnJunCnt = New Global.System.Data.DataColumn("JunCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJunCnt)
            Me.columnJulCnt = New Global.System.Data.DataColumn("JulCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJulCnt)
            Me.columnAugCnt = New Global.System.Data.DataColumn("AugCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAugCnt)
            Me.columnSepCnt = New Global.System.Data.DataColumn("SepCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSepCnt)
            Me.columnAvgCnt = New Global.System.Data.DataColumn("AvgCnt", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgCnt)
            Me.columnOctPct = New Global.System.Data.DataColumn("OctPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOctPct)
            Me.columnNovPct = New Global.System.Data.DataColumn("NovPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovPct)
            Me.columnDecPct = New Global.System.Data.DataColumn("DecPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecPct)
            Me.columnJanPct = New Global.System.Data.DataColumn("JanPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJanPct)
            Me.columnFebPct = New Global.System.Data.DataColumn("FebPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFebPct)
            Me.columnMarPct = New Global.System.Data.DataColumn("MarPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarPct)
            Me.columnAprPct = New Global.System.Data.DataColumn("AprPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprPct)
            Me.columnMayPct = New Global.System.Data.DataColumn("MayPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMayPct)
            Me.columnJunPct = New Global.System.Data.DataColumn("JunPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJunPct)
            Me.columnJulPct = New Global.System.Data.DataColumn("JulPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJulPct)
            Me.columnAugPct = New Global.System.Data.DataColumn("AugPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAugPct)
            Me.columnSepPct = New Global.System.Data.DataColumn("SepPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSepPct)
            Me.columnGroupID.DefaultValue = CType("", String)
            Me.columnGranteeID.DefaultValue = CType("", String)
            Me.columnGranteeName.DefaultValue = CType("", String)
            Me.columnAgencyID.DefaultValue = CType("", String)
            Me.columnAgencyName.DefaultValue = CType("", String)
            Me.columnServiceSiteID.DefaultValue = CType("", String)
            Me.columnServiceSiteName.DefaultValue = CType("", String)
            Me.columnIndent.DefaultValue = CType(0, Short)
            Me.columnWICStatusDesc.DefaultValue = CType("", String)
            Me.columnPriority.DefaultValue = CType("", String)
            Me.columnOctCnt.DefaultValue = CType(0, Integer)
            Me.columnNovCnt.DefaultValue = CType(0, Integer)
            Me.columnDecCnt.DefaultValue = CType(0, Integer)
            Me.columnJanCnt.DefaultValue = CType(0, Integer)
            Me.columnFebCnt.DefaultValue = CType(0, Integer)
            Me.columnMarCnt.DefaultValue = CType(0, Integer)
            Me.columnAprCnt.DefaultValue = CType(0, Integer)
            Me.columnMayCnt.DefaultValue = CType(0, Integer)
            Me.columnJunCnt.DefaultValue = CType(0, Integer)
            Me.columnJulCnt.DefaultValue = CType(0, Integer)
            Me.columnAugCnt.DefaultValue = CType(0, Integer)
            Me.columnSepCnt.DefaultValue = CType(0, Integer)
            Me.columnAvgCnt.DefaultValue = CType(0, Single)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewReportedParticipationRow() As ReportedParticipationRow
            Return CType(Me.NewRow, ReportedParticipationRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ReportedParticipationRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ReportedParticipationRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ReportedParticipationRowChangedEvent) Is Nothing) Then
                RaiseEvent ReportedParticipationRowChanged(Me, New ReportedParticipationRowChangeEvent(CType(e.Row, ReportedParticipationRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ReportedParticipationRowChangingEvent) Is Nothing) Then
                RaiseEvent ReportedParticipationRowChanging(Me, New ReportedParticipationRowChangeEvent(CType(e.Row, ReportedParticipationRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ReportedParticipationRowDeletedEvent) Is Nothing) Then
                RaiseEvent ReportedParticipationRowDeleted(Me, New ReportedParticipationRowChangeEvent(CType(e.Row, ReportedParticipationRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ReportedParticipationRowDeletingEvent) Is Nothing) Then
                RaiseEvent ReportedParticipationRowDeleting(Me, New ReportedParticipationRowChangeEvent(CType(e.Row, ReportedParticipationRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveReportedParticipationRow(ByVal row As ReportedParticipationRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsReportedParticipation = New dsReportedParticipation()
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
            attribute2.FixedValue = "ReportedParticipationDataTable"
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
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class ReportedParticipationRow
        Inherits Global.System.Data.DataRow

        Private tableReportedParticipation As ReportedParticipationDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReportedParticipation = CType(Me.Table, ReportedParticipationDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property GroupID() As String
            Get
                If Me.IsGroupIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableReportedParticipation.GroupIDColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportedParticipation.GroupIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property GranteeID() As String
            Get
                If Me.IsGranteeIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableReportedParticipation.GranteeIDColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportedParticipation.GranteeIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property GranteeName() As String
            Get
                If Me.IsGranteeNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableReportedParticipation.GranteeNameColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportedParticipation.GranteeNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyID() As String
            Get
                If Me.IsAgencyIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableReportedParticipation.AgencyIDColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportedParticipation.AgencyIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyName() As String
            Get
                If Me.IsAgencyNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableReportedParticipation.AgencyNameColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportedParticipation.AgencyNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ServiceSiteID() As String
            Get
                If Me.IsServiceSiteIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableReportedParticipation.ServiceSiteIDColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportedParticipation.ServiceSiteIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ServiceSiteName() As String
            Get
                If Me.IsServiceSiteNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableReportedParticipation.ServiceSiteNameColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportedParticipation.ServiceSiteNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Indent() As Short
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.IndentColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Indent' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableReportedParticipation.IndentColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property WICStatusDesc() As String
            Get
                If Me.IsWICStatusDescNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableReportedParticipation.WICStatusDescColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportedParticipation.WICStatusDescColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Priority() As String
            Get
                If Me.IsPriorityNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableReportedParticipation.PriorityColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tableReportedParticipation.PriorityColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property OctCnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.OctCntColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OctCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportedParticipation.OctCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NovCnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.NovCntColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NovCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportedParticipation.NovCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DecCnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.DecCntColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DecCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportedParticipation.DecCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property JanCnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.JanCntColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JanCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportedParticipation.JanCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FebCnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.FebCntColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FebCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportedParticipation.FebCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MarCnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.MarCntColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MarCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportedParticipation.MarCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AprCnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.AprCntColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AprCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportedParticipation.AprCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MayCnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.MayCntColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MayCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportedParticipation.MayCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property JunCnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.JunCntColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JunCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportedParticipation.JunCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property JulCnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.JulCntColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JulCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportedParticipation.JulCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AugCnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.AugCntColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AugCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportedParticipation.AugCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SepCnt() As Integer
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.SepCntColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SepCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableReportedParticipation.SepCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AvgCnt() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.AvgCntColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AvgCnt' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.AvgCntColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property OctPct() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.OctPctColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OctPct' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.OctPctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NovPct() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.NovPctColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NovPct' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.NovPctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DecPct() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.DecPctColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DecPct' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.DecPctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property JanPct() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.JanPctColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JanPct' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.JanPctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FebPct() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.FebPctColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FebPct' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.FebPctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MarPct() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.MarPctColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MarPct' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.MarPctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AprPct() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.AprPctColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AprPct' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.AprPctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MayPct() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.MayPctColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MayPct' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.MayPctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property JunPct() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.JunPctColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JunPct' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.JunPctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property JulPct() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.JulPctColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JulPct' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.JulPctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AugPct() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.AugPctColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AugPct' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.AugPctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SepPct() As Single
            Get
                Try
                    Return CType(Me(Me.tableReportedParticipation.SepPctColumn), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SepPct' in table 'ReportedParticipation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Single)
                Me(Me.tableReportedParticipation.SepPctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGroupIDNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.GroupIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGroupIDNull()
            Me(Me.tableReportedParticipation.GroupIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGranteeIDNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.GranteeIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGranteeIDNull()
            Me(Me.tableReportedParticipation.GranteeIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGranteeNameNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.GranteeNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGranteeNameNull()
            Me(Me.tableReportedParticipation.GranteeNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyIDNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.AgencyIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyIDNull()
            Me(Me.tableReportedParticipation.AgencyIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.AgencyNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyNameNull()
            Me(Me.tableReportedParticipation.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsServiceSiteIDNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.ServiceSiteIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetServiceSiteIDNull()
            Me(Me.tableReportedParticipation.ServiceSiteIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsServiceSiteNameNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.ServiceSiteNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetServiceSiteNameNull()
            Me(Me.tableReportedParticipation.ServiceSiteNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsIndentNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.IndentColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetIndentNull()
            Me(Me.tableReportedParticipation.IndentColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsWICStatusDescNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.WICStatusDescColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetWICStatusDescNull()
            Me(Me.tableReportedParticipation.WICStatusDescColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPriorityNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.PriorityColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPriorityNull()
            Me(Me.tableReportedParticipation.PriorityColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOctCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.OctCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOctCntNull()
            Me(Me.tableReportedParticipation.OctCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNovCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.NovCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNovCntNull()
            Me(Me.tableReportedParticipation.NovCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDecCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.DecCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDecCntNull()
            Me(Me.tableReportedParticipation.DecCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsJanCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.JanCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetJanCntNull()
            Me(Me.tableReportedParticipation.JanCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFebCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.FebCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFebCntNull()
            Me(Me.tableReportedParticipation.FebCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMarCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.MarCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMarCntNull()
            Me(Me.tableReportedParticipation.MarCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAprCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.AprCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAprCntNull()
            Me(Me.tableReportedParticipation.AprCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMayCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.MayCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMayCntNull()
            Me(Me.tableReportedParticipation.MayCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsJunCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.JunCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetJunCntNull()
            Me(Me.tableReportedParticipation.JunCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsJulCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.JulCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetJulCntNull()
            Me(Me.tableReportedParticipation.JulCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAugCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.AugCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAugCntNull()
            Me(Me.tableReportedParticipation.AugCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSepCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.SepCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSepCntNull()
            Me(Me.tableReportedParticipation.SepCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAvgCntNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.AvgCntColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAvgCntNull()
            Me(Me.tableReportedParticipation.AvgCntColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOctPctNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.OctPctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOctPctNull()
            Me(Me.tableReportedParticipation.OctPctColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNovPctNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.NovPctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNovPctNull()
            Me(Me.tableReportedParticipation.NovPctColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDecPctNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.DecPctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDecPctNull()
            Me(Me.tableReportedParticipation.DecPctColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsJanPctNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.JanPctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetJanPctNull()
            Me(Me.tableReportedParticipation.JanPctColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFebPctNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.FebPctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFebPctNull()
            Me(Me.tableReportedParticipation.FebPctColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMarPctNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.MarPctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMarPctNull()
            Me(Me.tableReportedParticipation.MarPctColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAprPctNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.AprPctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAprPctNull()
            Me(Me.tableReportedParticipation.AprPctColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMayPctNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.MayPctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMayPctNull()
            Me(Me.tableReportedParticipation.MayPctColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsJunPctNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.JunPctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetJunPctNull()
            Me(Me.tableReportedParticipation.JunPctColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsJulPctNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.JulPctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetJulPctNull()
            Me(Me.tableReportedParticipation.JulPctColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAugPctNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.AugPctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAugPctNull()
            Me(Me.tableReportedParticipation.AugPctColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSepPctNull() As Boolean
            Return Me.IsNull(Me.tableReportedParticipation.SepPctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSepPctNull()
            Me(Me.tableReportedParticipation.SepPctColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class ReportedParticipationRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As ReportedParticipationRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As ReportedParticipationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As ReportedParticipationRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
