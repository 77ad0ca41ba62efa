Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEBTHouseholdAccount"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Partial Public Class dsEBTHouseholdAccount
    Inherits Global.System.Data.DataSet

    Private tableEBTAccount As EBTAccountDataTable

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
            If (Not (ds.Tables("EBTAccount")) Is Nothing) Then
                MyBase.Tables.Add(New EBTAccountDataTable(ds.Tables("EBTAccount")))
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
    Public ReadOnly Property EBTAccount() As EBTAccountDataTable
        Get
            Return Me.tableEBTAccount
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
        Dim cln As dsEBTHouseholdAccount = CType(MyBase.Clone, dsEBTHouseholdAccount)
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
            If (Not (ds.Tables("EBTAccount")) Is Nothing) Then
                MyBase.Tables.Add(New EBTAccountDataTable(ds.Tables("EBTAccount")))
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
        Me.tableEBTAccount = CType(MyBase.Tables("EBTAccount"), EBTAccountDataTable)
        If (initTable = True) Then
            If (Not (Me.tableEBTAccount) Is Nothing) Then
                Me.tableEBTAccount.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "dsEBTHouseholdAccount"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsEBTHouseholdAccount.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableEBTAccount = New EBTAccountDataTable()
        MyBase.Tables.Add(Me.tableEBTAccount)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeEBTAccount() As Boolean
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
        Dim ds As dsEBTHouseholdAccount = New dsEBTHouseholdAccount()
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

    Public Delegate Sub EBTAccountRowChangeEventHandler(ByVal sender As Object, ByVal e As EBTAccountRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class EBTAccountDataTable
        Inherits Global.System.Data.TypedTableBase(Of EBTAccountRow)

        Private columnHouseholdID As Global.System.Data.DataColumn

        Private columnPrimaryAltIndicator As Global.System.Data.DataColumn

        Private columnCardholderAccess As Global.System.Data.DataColumn

        Private columnPhoneNumber As Global.System.Data.DataColumn

        Private columnFirstName As Global.System.Data.DataColumn

        Private columnMiddleInitial As Global.System.Data.DataColumn

        Private columnLastName As Global.System.Data.DataColumn

        Private columnOptionalName As Global.System.Data.DataColumn

        Private columnMailAddress1 As Global.System.Data.DataColumn

        Private columnMailAddress2 As Global.System.Data.DataColumn

        Private columnCity As Global.System.Data.DataColumn

        Private columnState As Global.System.Data.DataColumn

        Private columnZip As Global.System.Data.DataColumn

        Private columnDateOfBirth As Global.System.Data.DataColumn

        Private columnCardNumber As Global.System.Data.DataColumn

        Private columnClinic As Global.System.Data.DataColumn

        Private columnAccountChanged As Global.System.Data.DataColumn
        Private columnNewCard As Global.System.Data.DataColumn

        Private columnComputerName As Global.System.Data.DataColumn
        Private columnNewAccount As Global.System.Data.DataColumn

        Private columnLanguageIndicator As Global.System.Data.DataColumn

        Private columnSPIRITCardholderID As Global.System.Data.DataColumn

        Private columnReturnCode As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "EBTAccount"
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
        Public ReadOnly Property HouseholdIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PrimaryAltIndicatorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryAltIndicator
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CardholderAccessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCardholderAccess
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PhoneNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MiddleInitialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMiddleInitial
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OptionalNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOptionalName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MailAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailAddress1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MailAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailAddress2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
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
        Public ReadOnly Property DateOfBirthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateOfBirth
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CardNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCardNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ClinicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinic
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AccountChangedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountChanged
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public ReadOnly Property NewCardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNewCard
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ComputerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComputerName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public ReadOnly Property NewAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNewAccount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LanguageIndicatorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLanguageIndicator
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public ReadOnly Property SPIRITCardholderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSPIRITCardholderID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public ReadOnly Property ReturnCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReturnCode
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As EBTAccountRow
            Get
                Return CType(Me.Rows(index), EBTAccountRow)
            End Get
        End Property

        Public Event EBTAccountRowChanging As EBTAccountRowChangeEventHandler

        Public Event EBTAccountRowChanged As EBTAccountRowChangeEventHandler

        Public Event EBTAccountRowDeleting As EBTAccountRowChangeEventHandler

        Public Event EBTAccountRowDeleted As EBTAccountRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddEBTAccountRow(ByVal row As EBTAccountRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddEBTAccountRow(ByVal HouseholdID As String, ByVal PrimaryAltIndicator As String, ByVal CardholderAccess As String, ByVal PhoneNumber As Long, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String, ByVal OptionalName As String, ByVal MailAddress1 As String, ByVal MailAddress2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal DateOfBirth As Date, ByVal CardNumber As String, ByVal Clinic As String, ByVal AccountChanged As Boolean, ByVal NewCard As Boolean, ByVal ComputerName As String, ByVal NewAccount As Boolean, ByVal LanguageIndicator As String, ByVal SPIRITCardholderID As String, ByVal ReturnCode As String) As EBTAccountRow
            Dim rowEBTAccountRow As EBTAccountRow = CType(Me.NewRow, EBTAccountRow)
            Dim columnValuesArray() As Object = New Object() {HouseholdID, PrimaryAltIndicator, CardholderAccess, PhoneNumber, FirstName, MiddleInitial, LastName, OptionalName, MailAddress1, MailAddress2, City, State, Zip, DateOfBirth, CardNumber, Clinic, AccountChanged, NewCard, ComputerName, NewAccount, LanguageIndicator, SPIRITCardholderID, ReturnCode}
            rowEBTAccountRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEBTAccountRow)
            Return rowEBTAccountRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByPrimaryAltIndicator(ByVal PrimaryAltIndicator As String) As EBTAccountRow
            Return CType(Me.Rows.Find(New Object() {PrimaryAltIndicator}), EBTAccountRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EBTAccountDataTable = CType(MyBase.Clone, EBTAccountDataTable)
            cln.InitVars()
            Return cln
        End Function


        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EBTAccountDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnHouseholdID = MyBase.Columns("HouseholdID")
            Me.columnPrimaryAltIndicator = MyBase.Columns("PrimaryAltIndicator")
            Me.columnCardholderAccess = MyBase.Columns("CardholderAccess")
            Me.columnPhoneNumber = MyBase.Columns("PhoneNumber")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnMiddleInitial = MyBase.Columns("MiddleInitial")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnOptionalName = MyBase.Columns("OptionalName")
            Me.columnMailAddress1 = MyBase.Columns("MailAddress1")
            Me.columnMailAddress2 = MyBase.Columns("MailAddress2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnDateOfBirth = MyBase.Columns("DateOfBirth")
            Me.columnCardNumber = MyBase.Columns("CardNumber")
            Me.columnClinic = MyBase.Columns("Clinic")
            Me.columnAccountChanged = MyBase.Columns("AccountChanged")
            Me.columnNewCard = MyBase.Columns("NewCard")
            Me.columnComputerName = MyBase.Columns("ComputerName")
            Me.columnNewAccount = MyBase.Columns("NewAccount")
            Me.columnLanguageIndicator = MyBase.Columns("LanguageIndicator")
            Me.columnSPIRITCardholderID = MyBase.Columns("SPIRITCardholderID")
            Me.columnReturnCode = MyBase.Columns("ReturnCode")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnHouseholdID = New Global.System.Data.DataColumn("HouseholdID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdID)
            Me.columnPrimaryAltIndicator = New Global.System.Data.DataColumn("PrimaryAltIndicator", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrimaryAltIndicator)
            Me.columnCardholderAccess = New Global.System.Data.DataColumn("CardholderAccess", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCardholderAccess)
            Me.columnPhoneNumber = New Global.System.Data.DataColumn("PhoneNumber", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneNumber)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnMiddleInitial = New Global.System.Data.DataColumn("MiddleInitial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMiddleInitial)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnOptionalName = New Global.System.Data.DataColumn("OptionalName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOptionalName)
            Me.columnMailAddress1 = New Global.System.Data.DataColumn("MailAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailAddress1)
            Me.columnMailAddress2 = New Global.System.Data.DataColumn("MailAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailAddress2)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnZip = New Global.System.Data.DataColumn("Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZip)
            Me.columnDateOfBirth = New Global.System.Data.DataColumn("DateOfBirth", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateOfBirth)
            Me.columnCardNumber = New Global.System.Data.DataColumn("CardNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCardNumber)
            Me.columnClinic = New Global.System.Data.DataColumn("Clinic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinic)
            Me.columnAccountChanged = New Global.System.Data.DataColumn("AccountChanged", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountChanged)
            Me.columnNewCard = New Global.System.Data.DataColumn("NewCard", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewCard)
            Me.columnComputerName = New Global.System.Data.DataColumn("ComputerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComputerName)
            Me.columnNewAccount = New Global.System.Data.DataColumn("NewAccount", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewAccount)
            Me.columnLanguageIndicator = New Global.System.Data.DataColumn("LanguageIndicator", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLanguageIndicator)
            Me.columnSPIRITCardholderID = New Global.System.Data.DataColumn("SPIRITCardholderID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPIRITCardholderID)
            Me.columnReturnCode = New Global.System.Data.DataColumn("ReturnCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReturnCode)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPrimaryAltIndicator}, True))
            Me.columnHouseholdID.AllowDBNull = False
            Me.columnHouseholdID.MaxLength = 14
            Me.columnPrimaryAltIndicator.AllowDBNull = False
            Me.columnPrimaryAltIndicator.Unique = True
            Me.columnPrimaryAltIndicator.MaxLength = 2
            Me.columnCardholderAccess.MaxLength = 2
            Me.columnFirstName.MaxLength = 20
            Me.columnMiddleInitial.MaxLength = 1
            Me.columnLastName.MaxLength = 30
            Me.columnOptionalName.MaxLength = 30
            Me.columnMailAddress1.MaxLength = 50
            Me.columnMailAddress2.MaxLength = 50
            Me.columnCity.MaxLength = 25
            Me.columnState.MaxLength = 2
            Me.columnCardNumber.MaxLength = 19
            Me.columnClinic.MaxLength = 5
            Me.columnAccountChanged.DefaultValue = False
            Me.columnNewCard.DefaultValue = False
            Me.columnComputerName.MaxLength = 16
            Me.columnNewAccount.DefaultValue = False
            Me.columnLanguageIndicator.MaxLength = 1
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewEBTAccountRow() As EBTAccountRow
            Return CType(Me.NewRow, EBTAccountRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EBTAccountRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EBTAccountRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.EBTAccountRowChangedEvent) Is Nothing) Then
                RaiseEvent EBTAccountRowChanged(Me, New EBTAccountRowChangeEvent(CType(e.Row, EBTAccountRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.EBTAccountRowChangingEvent) Is Nothing) Then
                RaiseEvent EBTAccountRowChanging(Me, New EBTAccountRowChangeEvent(CType(e.Row, EBTAccountRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.EBTAccountRowDeletedEvent) Is Nothing) Then
                RaiseEvent EBTAccountRowDeleted(Me, New EBTAccountRowChangeEvent(CType(e.Row, EBTAccountRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.EBTAccountRowDeletingEvent) Is Nothing) Then
                RaiseEvent EBTAccountRowDeleting(Me, New EBTAccountRowChangeEvent(CType(e.Row, EBTAccountRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveEBTAccountRow(ByVal row As EBTAccountRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTHouseholdAccount = New dsEBTHouseholdAccount()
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
            attribute2.FixedValue = "EBTAccountDataTable"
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
    Partial Public Class EBTAccountRow
        Inherits Global.System.Data.DataRow

        Private tableEBTAccount As EBTAccountDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEBTAccount = CType(Me.Table, EBTAccountDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property HouseholdID() As String
            Get
                Return CType(Me(Me.tableEBTAccount.HouseholdIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.HouseholdIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PrimaryAltIndicator() As String
            Get
                Return CType(Me(Me.tableEBTAccount.PrimaryAltIndicatorColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.PrimaryAltIndicatorColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CardholderAccess() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.CardholderAccessColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CardholderAccess' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.CardholderAccessColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PhoneNumber() As Long
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.PhoneNumberColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhoneNumber' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableEBTAccount.PhoneNumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FirstName() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.FirstNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstName' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.FirstNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MiddleInitial() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.MiddleInitialColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MiddleInitial' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.MiddleInitialColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LastName() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.LastNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastName' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.LastNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property OptionalName() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.OptionalNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OptionalName' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.OptionalNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MailAddress1() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.MailAddress1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailAddress1' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.MailAddress1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MailAddress2() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.MailAddress2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailAddress2' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.MailAddress2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property City() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.CityColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.CityColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.StateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'State' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.StateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Zip() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.ZipColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Zip' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.ZipColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DateOfBirth() As Date
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.DateOfBirthColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateOfBirth' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEBTAccount.DateOfBirthColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CardNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.CardNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CardNumber' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.CardNumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Clinic() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.ClinicColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Clinic' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.ClinicColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AccountChanged() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.AccountChangedColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountChanged' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEBTAccount.AccountChangedColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NewCard() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.NewCardColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NewCard' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEBTAccount.NewCardColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public Property ComputerName() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.ComputerNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComputerName' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.ComputerNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NewAccount() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.NewAccountColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NewAccount' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableEBTAccount.NewAccountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LanguageIndicator() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.LanguageIndicatorColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LanguageIndicator' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.LanguageIndicatorColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SPIRITCardholderID() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.SPIRITCardholderIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SPIRITCardholderID' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.SPIRITCardholderIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReturnCode() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTAccount.ReturnCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReturnCode' in table 'EBTAccount' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTAccount.ReturnCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCardholderAccessNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.CardholderAccessColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCardholderAccessNull()
            Me(Me.tableEBTAccount.CardholderAccessColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPhoneNumberNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.PhoneNumberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPhoneNumberNull()
            Me(Me.tableEBTAccount.PhoneNumberColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.FirstNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFirstNameNull()
            Me(Me.tableEBTAccount.FirstNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMiddleInitialNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.MiddleInitialColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMiddleInitialNull()
            Me(Me.tableEBTAccount.MiddleInitialColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.LastNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLastNameNull()
            Me(Me.tableEBTAccount.LastNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOptionalNameNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.OptionalNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOptionalNameNull()
            Me(Me.tableEBTAccount.OptionalNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMailAddress1Null() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.MailAddress1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMailAddress1Null()
            Me(Me.tableEBTAccount.MailAddress1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMailAddress2Null() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.MailAddress2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMailAddress2Null()
            Me(Me.tableEBTAccount.MailAddress2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.CityColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCityNull()
            Me(Me.tableEBTAccount.CityColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.StateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStateNull()
            Me(Me.tableEBTAccount.StateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsZipNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.ZipColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetZipNull()
            Me(Me.tableEBTAccount.ZipColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDateOfBirthNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.DateOfBirthColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDateOfBirthNull()
            Me(Me.tableEBTAccount.DateOfBirthColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCardNumberNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.CardNumberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCardNumberNull()
            Me(Me.tableEBTAccount.CardNumberColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsClinicNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.ClinicColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetClinicNull()
            Me(Me.tableEBTAccount.ClinicColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAccountChangedNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.AccountChangedColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAccountChangedNull()
            Me(Me.tableEBTAccount.AccountChangedColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNewCardNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.NewCardColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNewCardNull()
            Me(Me.tableEBTAccount.NewCardColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsComputerNameNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.ComputerNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetComputerNameNull()
            Me(Me.tableEBTAccount.ComputerNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNewAccountNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.NewAccountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNewAccountNull()
            Me(Me.tableEBTAccount.NewAccountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLanguageIndicatorNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.LanguageIndicatorColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLanguageIndicatorNull()
            Me(Me.tableEBTAccount.LanguageIndicatorColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSPIRITCardholderIDNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.SPIRITCardholderIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSPIRITCardholderIDNull()
            Me(Me.tableEBTAccount.SPIRITCardholderIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsReturnCodeNull() As Boolean
            Return Me.IsNull(Me.tableEBTAccount.ReturnCodeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetReturnCodeNull()
            Me(Me.tableEBTAccount.ReturnCodeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class EBTAccountRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As EBTAccountRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As EBTAccountRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As EBTAccountRow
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
