'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsInitialContactsReport"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Public Class dsInitialContactsReport
    Inherits Global.System.Data.DataSet

    Private tableInitialContacts_ttx As InitialContacts_ttxDataTable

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
            If (Not (ds.Tables("InitialContacts_TTX")) Is Nothing) Then
                MyBase.Tables.Add(New InitialContacts_ttxDataTable(ds.Tables("InitialContacts_TTX")))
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
    Public ReadOnly Property InitialContacts_ttx() As InitialContacts_ttxDataTable
        Get
            Return Me.tableInitialContacts_ttx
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

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsInitialContactsReport = CType(MyBase.Clone, dsInitialContactsReport)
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
            If (Not (ds.Tables("InitialContacts_TTX")) Is Nothing) Then
                MyBase.Tables.Add(New InitialContacts_ttxDataTable(ds.Tables("InitialContacts_TTX")))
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
        Me.tableInitialContacts_ttx = CType(MyBase.Tables("InitialContacts_TTX"), InitialContacts_ttxDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInitialContacts_ttx) Is Nothing) Then
                Me.tableInitialContacts_ttx.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "dsInitialContactsReport"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsInitialContactsReport.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableInitialContacts_ttx = New InitialContacts_ttxDataTable
        MyBase.Tables.Add(Me.tableInitialContacts_ttx)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInitialContacts_ttx() As Boolean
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
        Dim ds As dsInitialContactsReport = New dsInitialContactsReport()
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

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Delegate Sub InitialContacts_ttxRowChangeEventHandler(ByVal sender As Object, ByVal e As InitialContacts_ttxRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class InitialContacts_ttxDataTable
        Inherits Global.System.Data.TypedTableBase(Of InitialContacts_ttxRow)

        Private columnAgencyID As Global.System.Data.DataColumn

        Private columnAgencyName As Global.System.Data.DataColumn

        Private columnServiceSiteID As Global.System.Data.DataColumn

        Private columnServiceSiteName As Global.System.Data.DataColumn

        Private columnGranteeID As Global.System.Data.DataColumn

        Private columnGranteeName As Global.System.Data.DataColumn

        Private columnWICStatus As Global.System.Data.DataColumn

        Private columnWICStatusDescription As Global.System.Data.DataColumn

        Private columnHouseHoldID As Global.System.Data.DataColumn

        Private columnStateWICID As Global.System.Data.DataColumn

        Private columnInitialContactDate As Global.System.Data.DataColumn

        Private columnFirstApptOfferedDate As Global.System.Data.DataColumn

        Private columnCertEffectiveDate As Global.System.Data.DataColumn

        Private columnMigrantInitialContact As Global.System.Data.DataColumn

        Private columnProcessStandardDays As Global.System.Data.DataColumn

        Private columnInitialContactType As Global.System.Data.DataColumn

        Private columnComments As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "InitialContacts_TTX"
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
        Public ReadOnly Property WICStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICStatus
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property WICStatusDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICStatusDescription
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property HouseHoldIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseHoldID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property StateWICIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWICID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property InitialContactDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInitialContactDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FirstApptOfferedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstApptOfferedDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CertEffectiveDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCertEffectiveDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MigrantInitialContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMigrantInitialContact
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ProcessStandardDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProcessStandardDays
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property InitialContactTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInitialContactType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CommentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComments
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As InitialContacts_ttxRow
            Get
                Return CType(Me.Rows(index), InitialContacts_ttxRow)
            End Get
        End Property

        Public Event InitialContacts_ttxRowChanging As InitialContacts_ttxRowChangeEventHandler

        Public Event InitialContacts_ttxRowChanged As InitialContacts_ttxRowChangeEventHandler

        Public Event InitialContacts_ttxRowDeleting As InitialContacts_ttxRowChangeEventHandler

        Public Event InitialContacts_ttxRowDeleted As InitialContacts_ttxRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddInitialContacts_ttxRow(ByVal row As InitialContacts_ttxRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddInitialContacts_ttxRow(ByVal AgencyID As String, ByVal AgencyName As String, ByVal ServiceSiteID As String, ByVal ServiceSiteName As String, ByVal GranteeID As String, ByVal GranteeName As String, ByVal WICStatus As String, ByVal WICStatusDescription As String, ByVal HouseHoldID As String, ByVal StateWICID As String, ByVal InitialContactDate As Date, ByVal FirstApptOfferedDate As Date, ByVal CertEffectiveDate As Date, ByVal MigrantInitialContact As String, ByVal ProcessStandardDays As String, ByVal InitialContactType As String, ByVal Comments As String) As InitialContacts_ttxRow
            Dim rowInitialContacts_ttxRow As InitialContacts_ttxRow = CType(Me.NewRow, InitialContacts_ttxRow)
            Dim columnValuesArray() As Object = New Object() {AgencyID, AgencyName, ServiceSiteID, ServiceSiteName, GranteeID, GranteeName, WICStatus, WICStatusDescription, HouseHoldID, StateWICID, InitialContactDate, FirstApptOfferedDate, CertEffectiveDate, MigrantInitialContact, ProcessStandardDays, InitialContactType, Comments}
            rowInitialContacts_ttxRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInitialContacts_ttxRow)
            Return rowInitialContacts_ttxRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InitialContacts_ttxDataTable = CType(MyBase.Clone, InitialContacts_ttxDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InitialContacts_ttxDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnAgencyID = MyBase.Columns("AgencyId")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnServiceSiteID = MyBase.Columns("ServiceSiteId")
            Me.columnServiceSiteName = MyBase.Columns("ServiceSiteName")
            Me.columnGranteeID = MyBase.Columns("GranteeId")
            Me.columnGranteeName = MyBase.Columns("GranteeName")
            Me.columnWICStatus = MyBase.Columns("WicStatus")
            Me.columnWICStatusDescription = MyBase.Columns("WicStatusDescription")
            Me.columnHouseHoldID = MyBase.Columns("HouseHoldId")
            Me.columnStateWICID = MyBase.Columns("StateWicId")
            Me.columnInitialContactDate = MyBase.Columns("InitialContactDate")
            Me.columnFirstApptOfferedDate = MyBase.Columns("FirstApptOfferedDate")
            Me.columnCertEffectiveDate = MyBase.Columns("CertEffectiveDate")
            Me.columnMigrantInitialContact = MyBase.Columns("MigrantInitialContact")
            Me.columnProcessStandardDays = MyBase.Columns("ProcessStandardDays")
            Me.columnInitialContactType = MyBase.Columns("InitialContactType")
            Me.columnComments = MyBase.Columns("Comments")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnAgencyID = New Global.System.Data.DataColumn("AgencyId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnAgencyID.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "AgencyID")
            Me.columnAgencyID.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "AgencyIDColumn")
            Me.columnAgencyID.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnAgencyID")
            Me.columnAgencyID.ExtendedProperties.Add("Generator_UserColumnName", "AgencyId")
            MyBase.Columns.Add(Me.columnAgencyID)
            Me.columnAgencyName = New Global.System.Data.DataColumn("AgencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyName)
            Me.columnServiceSiteID = New Global.System.Data.DataColumn("ServiceSiteId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnServiceSiteID.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "ServiceSiteID")
            Me.columnServiceSiteID.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "ServiceSiteIDColumn")
            Me.columnServiceSiteID.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnServiceSiteID")
            Me.columnServiceSiteID.ExtendedProperties.Add("Generator_UserColumnName", "ServiceSiteId")
            MyBase.Columns.Add(Me.columnServiceSiteID)
            Me.columnServiceSiteName = New Global.System.Data.DataColumn("ServiceSiteName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSiteName)
            Me.columnGranteeID = New Global.System.Data.DataColumn("GranteeId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnGranteeID.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "GranteeID")
            Me.columnGranteeID.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "GranteeIDColumn")
            Me.columnGranteeID.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnGranteeID")
            Me.columnGranteeID.ExtendedProperties.Add("Generator_UserColumnName", "GranteeId")
            MyBase.Columns.Add(Me.columnGranteeID)
            Me.columnGranteeName = New Global.System.Data.DataColumn("GranteeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGranteeName)
            Me.columnWICStatus = New Global.System.Data.DataColumn("WicStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnWICStatus.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "WICStatus")
            Me.columnWICStatus.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "WICStatusColumn")
            Me.columnWICStatus.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnWICStatus")
            Me.columnWICStatus.ExtendedProperties.Add("Generator_UserColumnName", "WicStatus")
            MyBase.Columns.Add(Me.columnWICStatus)
            Me.columnWICStatusDescription = New Global.System.Data.DataColumn("WicStatusDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnWICStatusDescription.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "WICStatusDescription")
            Me.columnWICStatusDescription.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "WICStatusDescriptionColumn")
            Me.columnWICStatusDescription.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnWICStatusDescription")
            Me.columnWICStatusDescription.ExtendedProperties.Add("Generator_UserColumnName", "WicStatusDescription")
            MyBase.Columns.Add(Me.columnWICStatusDescription)
            Me.columnHouseHoldID = New Global.System.Data.DataColumn("HouseHoldId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnHouseHoldID.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "HouseHoldID")
            Me.columnHouseHoldID.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "HouseHoldIDColumn")
            Me.columnHouseHoldID.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnHouseHoldID")
            Me.columnHouseHoldID.ExtendedProperties.Add("Generator_UserColumnName", "HouseHoldId")
            MyBase.Columns.Add(Me.columnHouseHoldID)
            Me.columnStateWICID = New Global.System.Data.DataColumn("StateWicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnStateWICID.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "StateWICID")
            Me.columnStateWICID.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "StateWICIDColumn")
            Me.columnStateWICID.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnStateWICID")
            Me.columnStateWICID.ExtendedProperties.Add("Generator_UserColumnName", "StateWicId")
            MyBase.Columns.Add(Me.columnStateWICID)
            Me.columnInitialContactDate = New Global.System.Data.DataColumn("InitialContactDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitialContactDate)
            Me.columnFirstApptOfferedDate = New Global.System.Data.DataColumn("FirstApptOfferedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstApptOfferedDate)
            Me.columnCertEffectiveDate = New Global.System.Data.DataColumn("CertEffectiveDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCertEffectiveDate)
            Me.columnMigrantInitialContact = New Global.System.Data.DataColumn("MigrantInitialContact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMigrantInitialContact)
            Me.columnProcessStandardDays = New Global.System.Data.DataColumn("ProcessStandardDays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProcessStandardDays)
            Me.columnInitialContactType = New Global.System.Data.DataColumn("InitialContactType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitialContactType)
            Me.columnComments = New Global.System.Data.DataColumn("Comments", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComments)
            Me.columnAgencyID.MaxLength = 3
            Me.columnAgencyName.MaxLength = 50
            Me.columnServiceSiteID.MaxLength = 3
            Me.columnServiceSiteName.MaxLength = 50
            Me.columnWICStatus.MaxLength = 1
            Me.columnWICStatusDescription.MaxLength = 20
            Me.columnHouseHoldID.MaxLength = 8
            Me.columnStateWICID.MaxLength = 8
            Me.columnMigrantInitialContact.MaxLength = 3
            Me.columnProcessStandardDays.MaxLength = 10
            Me.columnInitialContactType.MaxLength = 20
            Me.columnComments.MaxLength = 50
            Me.ExtendedProperties.Add("Generator_RowClassName", "InitialContacts_ttxRow")
            Me.ExtendedProperties.Add("Generator_RowEvArgName", "InitialContacts_ttxRowChangeEvent")
            Me.ExtendedProperties.Add("Generator_RowEvHandlerName", "InitialContacts_ttxRowChangeEventHandler")
            Me.ExtendedProperties.Add("Generator_TableClassName", "InitialContacts_ttxDataTable")
            Me.ExtendedProperties.Add("Generator_TablePropName", "InitialContacts_ttx")
            Me.ExtendedProperties.Add("Generator_TableVarName", "tableInitialContacts_ttx")
            Me.ExtendedProperties.Add("Generator_UserTableName", "InitialContacts_TTX")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewInitialContacts_ttxRow() As InitialContacts_ttxRow
            Return CType(Me.NewRow, InitialContacts_ttxRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InitialContacts_ttxRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InitialContacts_ttxRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent InitialContacts_ttxRowChanged(Me, New InitialContacts_ttxRowChangeEvent(CType(e.Row, InitialContacts_ttxRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent InitialContacts_ttxRowChanging(Me, New InitialContacts_ttxRowChangeEvent(CType(e.Row, InitialContacts_ttxRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent InitialContacts_ttxRowDeleted(Me, New InitialContacts_ttxRowChangeEvent(CType(e.Row, InitialContacts_ttxRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent InitialContacts_ttxRowDeleting(Me, New InitialContacts_ttxRowChangeEvent(CType(e.Row, InitialContacts_ttxRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveInitialContacts_ttxRow(ByVal row As InitialContacts_ttxRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsInitialContactsReport = New dsInitialContactsReport()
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
            attribute2.FixedValue = "InitialContacts_ttxDataTable"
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
    Public Class InitialContacts_ttxRow
        Inherits Global.System.Data.DataRow

        Private tableInitialContacts_ttx As InitialContacts_ttxDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInitialContacts_ttx = CType(Me.Table, InitialContacts_ttxDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyID() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.AgencyIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyId' in table 'InitialContacts_TTX' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.AgencyIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyName() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.AgencyNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyName' in table 'InitialContacts_TTX' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.AgencyNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ServiceSiteID() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.ServiceSiteIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSiteId' in table 'InitialContacts_TTX' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.ServiceSiteIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ServiceSiteName() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.ServiceSiteNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSiteName' in table 'InitialContacts_TTX' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.ServiceSiteNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property GranteeID() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.GranteeIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeId' in table 'InitialContacts_TTX' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.GranteeIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property GranteeName() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.GranteeNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeName' in table 'InitialContacts_TTX' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.GranteeNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property WICStatus() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.WICStatusColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicStatus' in table 'InitialContacts_TTX' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.WICStatusColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property WICStatusDescription() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.WICStatusDescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicStatusDescription' in table 'InitialContacts_TTX' is" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.WICStatusDescriptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property HouseHoldID() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.HouseHoldIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseHoldId' in table 'InitialContacts_TTX' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.HouseHoldIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StateWICID() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.StateWICIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWicId' in table 'InitialContacts_TTX' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.StateWICIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InitialContactDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.InitialContactDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InitialContactDate' in table 'InitialContacts_TTX' is DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInitialContacts_ttx.InitialContactDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FirstApptOfferedDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.FirstApptOfferedDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstApptOfferedDate' in table 'InitialContacts_TTX' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInitialContacts_ttx.FirstApptOfferedDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CertEffectiveDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.CertEffectiveDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CertEffectiveDate' in table 'InitialContacts_TTX' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableInitialContacts_ttx.CertEffectiveDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MigrantInitialContact() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.MigrantInitialContactColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MigrantInitialContact' in table 'InitialContacts_TTX' is D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.MigrantInitialContactColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ProcessStandardDays() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.ProcessStandardDaysColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProcessStandardDays' in table 'InitialContacts_TTX' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.ProcessStandardDaysColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InitialContactType() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.InitialContactTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InitialContactType' in table 'InitialContacts_TTX' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.InitialContactTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Comments() As String
            Get
                Try
                    Return CType(Me(Me.tableInitialContacts_ttx.CommentsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comments' in table 'InitialContacts_TTX' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInitialContacts_ttx.CommentsColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyIDNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.AgencyIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyIDNull()
            Me(Me.tableInitialContacts_ttx.AgencyIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.AgencyNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyNameNull()
            Me(Me.tableInitialContacts_ttx.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsServiceSiteIDNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.ServiceSiteIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetServiceSiteIDNull()
            Me(Me.tableInitialContacts_ttx.ServiceSiteIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsServiceSiteNameNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.ServiceSiteNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetServiceSiteNameNull()
            Me(Me.tableInitialContacts_ttx.ServiceSiteNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGranteeIDNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.GranteeIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGranteeIDNull()
            Me(Me.tableInitialContacts_ttx.GranteeIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGranteeNameNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.GranteeNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGranteeNameNull()
            Me(Me.tableInitialContacts_ttx.GranteeNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsWICStatusNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.WICStatusColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetWICStatusNull()
            Me(Me.tableInitialContacts_ttx.WICStatusColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsWICStatusDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.WICStatusDescriptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetWICStatusDescriptionNull()
            Me(Me.tableInitialContacts_ttx.WICStatusDescriptionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsHouseHoldIDNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.HouseHoldIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetHouseHoldIDNull()
            Me(Me.tableInitialContacts_ttx.HouseHoldIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStateWICIDNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.StateWICIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStateWICIDNull()
            Me(Me.tableInitialContacts_ttx.StateWICIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsInitialContactDateNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.InitialContactDateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetInitialContactDateNull()
            Me(Me.tableInitialContacts_ttx.InitialContactDateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFirstApptOfferedDateNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.FirstApptOfferedDateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFirstApptOfferedDateNull()
            Me(Me.tableInitialContacts_ttx.FirstApptOfferedDateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCertEffectiveDateNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.CertEffectiveDateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCertEffectiveDateNull()
            Me(Me.tableInitialContacts_ttx.CertEffectiveDateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMigrantInitialContactNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.MigrantInitialContactColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMigrantInitialContactNull()
            Me(Me.tableInitialContacts_ttx.MigrantInitialContactColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsProcessStandardDaysNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.ProcessStandardDaysColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetProcessStandardDaysNull()
            Me(Me.tableInitialContacts_ttx.ProcessStandardDaysColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsInitialContactTypeNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.InitialContactTypeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetInitialContactTypeNull()
            Me(Me.tableInitialContacts_ttx.InitialContactTypeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCommentsNull() As Boolean
            Return Me.IsNull(Me.tableInitialContacts_ttx.CommentsColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCommentsNull()
            Me(Me.tableInitialContacts_ttx.CommentsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class InitialContacts_ttxRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As InitialContacts_ttxRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As InitialContacts_ttxRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As InitialContacts_ttxRow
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
