'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsNonParticipationRemainderNoticeListItem"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsNonParticipationRemainderNoticeListItem
    Inherits Global.System.Data.DataSet

    Private tableNonParticipationRemainderNotice_ttx As NonParticipationRemainderNotice_ttxDataTable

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
            If (Not (ds.Tables("NonParticipationRemainderNotice_ttx")) Is Nothing) Then
                MyBase.Tables.Add(New NonParticipationRemainderNotice_ttxDataTable(ds.Tables("NonParticipationRemainderNotice_ttx")))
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
    Public ReadOnly Property NonParticipationRemainderNotice_ttx() As NonParticipationRemainderNotice_ttxDataTable
        Get
            Return Me.tableNonParticipationRemainderNotice_ttx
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
        Dim cln As dsNonParticipationRemainderNoticeListItem = CType(MyBase.Clone, dsNonParticipationRemainderNoticeListItem)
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
            If (Not (ds.Tables("NonParticipationRemainderNotice_ttx")) Is Nothing) Then
                MyBase.Tables.Add(New NonParticipationRemainderNotice_ttxDataTable(ds.Tables("NonParticipationRemainderNotice_ttx")))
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
        Me.tableNonParticipationRemainderNotice_ttx = CType(MyBase.Tables("NonParticipationRemainderNotice_ttx"), NonParticipationRemainderNotice_ttxDataTable)
        If (initTable = True) Then
            If (Not (Me.tableNonParticipationRemainderNotice_ttx) Is Nothing) Then
                Me.tableNonParticipationRemainderNotice_ttx.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "dsNonParticipationRemainderNoticeListItem"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsNonParticipationRemainderNoticeListItem.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableNonParticipationRemainderNotice_ttx = New NonParticipationRemainderNotice_ttxDataTable()
        MyBase.Tables.Add(Me.tableNonParticipationRemainderNotice_ttx)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeNonParticipationRemainderNotice_ttx() As Boolean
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
        Dim ds As dsNonParticipationRemainderNoticeListItem = New dsNonParticipationRemainderNoticeListItem()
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
    Public Delegate Sub NonParticipationRemainderNotice_ttxRowChangeEventHandler(ByVal sender As Object, ByVal e As NonParticipationRemainderNotice_ttxRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class NonParticipationRemainderNotice_ttxDataTable
        Inherits Global.System.Data.TypedTableBase(Of NonParticipationRemainderNotice_ttxRow)

        Private columnAgencyID As Global.System.Data.DataColumn

        Private columnAgencyName As Global.System.Data.DataColumn

        Private columnAgencyAddress As Global.System.Data.DataColumn

        Private columnAgencyCity As Global.System.Data.DataColumn

        Private columnAgencyState As Global.System.Data.DataColumn

        Private columnAgencyZip As Global.System.Data.DataColumn

        Private columnAgencyTelephone As Global.System.Data.DataColumn

        Private columnHouseholdId As Global.System.Data.DataColumn

        Private columnAddress As Global.System.Data.DataColumn

        Private columnState As Global.System.Data.DataColumn

        Private columnZip As Global.System.Data.DataColumn

        Private columnCity As Global.System.Data.DataColumn

        Private columnFirstName As Global.System.Data.DataColumn

        Private columnLastName As Global.System.Data.DataColumn

        Private columnMiddleInitial As Global.System.Data.DataColumn

        Private columnStatewicId As Global.System.Data.DataColumn

        Private columnServiceSiteId As Global.System.Data.DataColumn

        Private columnServiceSiteName As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "NonParticipationRemainderNotice_ttx"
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
        Public ReadOnly Property AgencyAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyAddress
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AgencyCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyCity
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AgencyStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyState
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AgencyZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyZip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AgencyTelephoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyTelephone
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public ReadOnly Property HouseholdIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdId
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZip
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public ReadOnly Property MiddleInitialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMiddleInitial
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public ReadOnly Property StatewicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatewicId
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public ReadOnly Property ServiceSiteIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSiteId
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ServiceSiteNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSiteName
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As NonParticipationRemainderNotice_ttxRow
            Get
                Return CType(Me.Rows(index), NonParticipationRemainderNotice_ttxRow)
            End Get
        End Property

        Public Event NonParticipationRemainderNotice_ttxRowChanging As NonParticipationRemainderNotice_ttxRowChangeEventHandler

        Public Event NonParticipationRemainderNotice_ttxRowChanged As NonParticipationRemainderNotice_ttxRowChangeEventHandler

        Public Event NonParticipationRemainderNotice_ttxRowDeleting As NonParticipationRemainderNotice_ttxRowChangeEventHandler

        Public Event NonParticipationRemainderNotice_ttxRowDeleted As NonParticipationRemainderNotice_ttxRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddNonParticipationRemainderNotice_ttxRow(ByVal row As NonParticipationRemainderNotice_ttxRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddNonParticipationRemainderNotice_ttxRow(ByVal AgencyID As String, ByVal AgencyName As String, ByVal AgencyAddress As String, ByVal AgencyCity As String, _
                ByVal AgencyState As String, ByVal AgencyZip As String, ByVal AgencyTelephone As String, ByVal HouseholdId As String, _
                ByVal Address As String, ByVal State As String, ByVal Zip As String, ByVal City As String, _
                ByVal FirstName As String, ByVal LastName As String, ByVal MiddleInitial As String, ByVal StatewicId As String, _
                ByVal ServiceSiteId As String, ByVal ServiceSiteName As String) As NonParticipationRemainderNotice_ttxRow
            Dim rowNonParticipationRemainderNotice_ttxRow As NonParticipationRemainderNotice_ttxRow = CType(Me.NewRow, NonParticipationRemainderNotice_ttxRow)
            Dim columnValuesArray() As Object = New Object() {AgencyID, AgencyName, AgencyAddress, AgencyCity, AgencyState, _
                AgencyZip, AgencyTelephone, HouseholdId, Address, State, Zip, City, FirstName, _
                LastName, MiddleInitial, StatewicId, ServiceSiteId, ServiceSiteName}
            rowNonParticipationRemainderNotice_ttxRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowNonParticipationRemainderNotice_ttxRow)
            Return rowNonParticipationRemainderNotice_ttxRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NonParticipationRemainderNotice_ttxDataTable = CType(MyBase.Clone, NonParticipationRemainderNotice_ttxDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NonParticipationRemainderNotice_ttxDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnAgencyID = MyBase.Columns("AgencyID")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnAgencyAddress = MyBase.Columns("AgencyAddress")
            Me.columnAgencyCity = MyBase.Columns("AgencyCity")
            Me.columnAgencyState = MyBase.Columns("AgencyState")
            Me.columnAgencyZip = MyBase.Columns("AgencyZip")
            Me.columnAgencyTelephone = MyBase.Columns("AgencyTelephone")
            Me.columnHouseholdId = MyBase.Columns("HouseholdId")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnCity = MyBase.Columns("City")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnMiddleInitial = MyBase.Columns("MiddleInitial")
            Me.columnStatewicId = MyBase.Columns("StatewicId")
            Me.columnServiceSiteId = MyBase.Columns("ServiceSiteId")
            Me.columnServiceSiteName = MyBase.Columns("ServiceSiteName")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnAgencyID = New Global.System.Data.DataColumn("AgencyID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyID)
            Me.columnAgencyName = New Global.System.Data.DataColumn("AgencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyName)
            Me.columnAgencyAddress = New Global.System.Data.DataColumn("AgencyAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyAddress)
            Me.columnAgencyCity = New Global.System.Data.DataColumn("AgencyCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyCity)
            Me.columnAgencyState = New Global.System.Data.DataColumn("AgencyState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyState)
            Me.columnAgencyZip = New Global.System.Data.DataColumn("AgencyZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyZip)
            Me.columnAgencyTelephone = New Global.System.Data.DataColumn("AgencyTelephone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyTelephone)
            Me.columnHouseholdId = New Global.System.Data.DataColumn("HouseholdId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdId)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnZip = New Global.System.Data.DataColumn("Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZip)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnMiddleInitial = New Global.System.Data.DataColumn("MiddleInitial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMiddleInitial)
            Me.columnStatewicId = New Global.System.Data.DataColumn("StatewicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatewicId)
            Me.columnServiceSiteId = New Global.System.Data.DataColumn("ServiceSiteId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSiteId)
            Me.columnServiceSiteName = New Global.System.Data.DataColumn("ServiceSiteName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSiteName)

             Me.columnAgencyID.MaxLength = 3
            Me.columnAgencyName.MaxLength = 50
            Me.columnAgencyAddress.MaxLength = 50
            Me.columnAgencyCity.MaxLength = 30
            Me.columnAgencyState.MaxLength = 2
            Me.columnAgencyZip.MaxLength = 9
            Me.columnAgencyTelephone.MaxLength = 9
            Me.columnHouseholdId.MaxLength = 8
            Me.columnAddress.MaxLength = 50
            Me.columnState.MaxLength = 2
            Me.columnZip.MaxLength = 9
            Me.columnCity.MaxLength = 30
            Me.columnFirstName.MaxLength = 20
            Me.columnLastName.MaxLength = 25
            Me.columnMiddleInitial.MaxLength = 1
            Me.columnStatewicId.MaxLength = 8
            Me.columnServiceSiteId.MaxLength = 3
            Me.columnServiceSiteName.MaxLength = 50

          End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewNonParticipationRemainderNotice_ttxRow() As NonParticipationRemainderNotice_ttxRow
            Return CType(Me.NewRow, NonParticipationRemainderNotice_ttxRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NonParticipationRemainderNotice_ttxRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NonParticipationRemainderNotice_ttxRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.NonParticipationRemainderNotice_ttxRowChangedEvent) Is Nothing) Then
                RaiseEvent NonParticipationRemainderNotice_ttxRowChanged(Me, New NonParticipationRemainderNotice_ttxRowChangeEvent(CType(e.Row, NonParticipationRemainderNotice_ttxRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.NonParticipationRemainderNotice_ttxRowChangingEvent) Is Nothing) Then
                RaiseEvent NonParticipationRemainderNotice_ttxRowChanging(Me, New NonParticipationRemainderNotice_ttxRowChangeEvent(CType(e.Row, NonParticipationRemainderNotice_ttxRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.NonParticipationRemainderNotice_ttxRowDeletedEvent) Is Nothing) Then
                RaiseEvent NonParticipationRemainderNotice_ttxRowDeleted(Me, New NonParticipationRemainderNotice_ttxRowChangeEvent(CType(e.Row, NonParticipationRemainderNotice_ttxRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.NonParticipationRemainderNotice_ttxRowDeletingEvent) Is Nothing) Then
                RaiseEvent NonParticipationRemainderNotice_ttxRowDeleting(Me, New NonParticipationRemainderNotice_ttxRowChangeEvent(CType(e.Row, NonParticipationRemainderNotice_ttxRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveNonParticipationRemainderNotice_ttxRow(ByVal row As NonParticipationRemainderNotice_ttxRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsNonParticipationRemainderNoticeListItem = New dsNonParticipationRemainderNoticeListItem()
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
            attribute2.FixedValue = "NonParticipationRemainderNotice_ttxDataTable"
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
    Public Class NonParticipationRemainderNotice_ttxRow
        Inherits Global.System.Data.DataRow
        Private tableNonParticipationRemainderNotice_ttx As NonParticipationRemainderNotice_ttxDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNonParticipationRemainderNotice_ttx = CType(Me.Table, NonParticipationRemainderNotice_ttxDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyID() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyID' in table 'NonParticipationRemainderNotice_ttx' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyName() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyName' in table 'NonParticipationRemainderNotice_ttx' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyAddress() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyAddressColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyAddress' in table 'NonParticipationRemainderNotice_ttx' is" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyAddressColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyCity() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyCityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyCity' in table 'NonParticipationRemainderNotice_ttx' is DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyCityColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyState() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyStateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyState' in table 'NonParticipationRemainderNotice_ttx' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyStateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyZip() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyZip' in table 'NonParticipationRemainderNotice_ttx' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyZipColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyTelephone() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyTelephoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyTelephone' in table 'NonParticipationRemainderNotice_ttx' " & _
                            "is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyTelephoneColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property HouseholdId() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.HouseholdIdColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdId' in table 'NonParticipationRemainderNotice_ttx' is" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.HouseholdIdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public Property Address() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.AddressColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address' in table 'NonParticipationRemainderNotice_ttx' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.AddressColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.StateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'NonParticipationRemainderNotice_ttx' is DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.StateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Zip() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.ZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Zip' in table 'NonParticipationRemainderNotice_ttx' is DBNull." & _
                            "", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.ZipColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property City() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.CityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'NonParticipationRemainderNotice_ttx' is DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.CityColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FirstName() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.FirstNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstName' in table 'NonParticipationRemainderNotice_ttx' is DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.FirstNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LastName() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.LastNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastName' in table 'NonParticipationRemainderNotice_ttx' is DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.LastNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public Property MiddleInitial() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.MiddleInitialColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MiddleInitial' in table 'NonParticipationRemainderNotice_ttx' i" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.MiddleInitialColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public Property StatewicId() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.StatewicIdColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatewicId' in table 'NonParticipationRemainderNotice_ttx' is D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.StatewicIdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ServiceSiteId() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.ServiceSiteIdColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSiteId' in table 'NonParticipationRemainderNotice_ttx' is" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.ServiceSiteIdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ServiceSiteName() As String
            Get
                Try
                    Return CType(Me(Me.tableNonParticipationRemainderNotice_ttx.ServiceSiteNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSiteName' in table 'NonParticipationRemainderNotice_ttx' i" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNonParticipationRemainderNotice_ttx.ServiceSiteNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyIDNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.AgencyIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyIDNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.AgencyNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyNameNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyAddressNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.AgencyAddressColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyAddressNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyAddressColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyCityNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.AgencyCityColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyCityNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyCityColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyStateNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.AgencyStateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyStateNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyStateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyZipNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.AgencyZipColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyZipNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyZipColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyTelephoneNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.AgencyTelephoneColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyTelephoneNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.AgencyTelephoneColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsHouseholdIdNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.HouseholdIdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetHouseholdIdNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.HouseholdIdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.AddressColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAddressNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.AddressColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.StateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStateNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.StateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.ZipColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetZipNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.ZipColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.CityColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCityNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.CityColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.FirstNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFirstNameNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.FirstNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.LastNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLastNameNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.LastNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMiddleInitialNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.MiddleInitialColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMiddleInitialNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.MiddleInitialColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStatewicIdNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.StatewicIdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStatewicIdNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.StatewicIdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsServiceSiteIdNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.ServiceSiteIdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetServiceSiteIdNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.ServiceSiteIdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsServiceSiteNameNull() As Boolean
            Return Me.IsNull(Me.tableNonParticipationRemainderNotice_ttx.ServiceSiteNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetServiceSiteNameNull()
            Me(Me.tableNonParticipationRemainderNotice_ttx.ServiceSiteNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class NonParticipationRemainderNotice_ttxRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As NonParticipationRemainderNotice_ttxRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As NonParticipationRemainderNotice_ttxRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As NonParticipationRemainderNotice_ttxRow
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
