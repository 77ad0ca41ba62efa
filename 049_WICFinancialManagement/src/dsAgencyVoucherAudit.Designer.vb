'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsAgencyVoucherAudit"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsAgencyVoucherAudit
    Inherits Global.System.Data.DataSet
    
    Private tableAgencyVouchersAudit As AgencyVouchersAuditDataTable
    
    Private tableVoucherAuditParticipants As VoucherAuditParticipantsDataTable
    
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
            If (Not (ds.Tables("AgencyVouchersAudit")) Is Nothing) Then
                MyBase.Tables.Add(New AgencyVouchersAuditDataTable(ds.Tables("AgencyVouchersAudit")))
            End If
            If (Not (ds.Tables("VoucherAuditParticipants")) Is Nothing) Then
                MyBase.Tables.Add(New VoucherAuditParticipantsDataTable(ds.Tables("VoucherAuditParticipants")))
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
    Public ReadOnly Property AgencyVouchersAudit() As AgencyVouchersAuditDataTable
        Get
            Return Me.tableAgencyVouchersAudit
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property VoucherAuditParticipants() As VoucherAuditParticipantsDataTable
        Get
            Return Me.tableVoucherAuditParticipants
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
        Dim cln As dsAgencyVoucherAudit = CType(MyBase.Clone,dsAgencyVoucherAudit)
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
            If (Not (ds.Tables("AgencyVouchersAudit")) Is Nothing) Then
                MyBase.Tables.Add(New AgencyVouchersAuditDataTable(ds.Tables("AgencyVouchersAudit")))
            End If
            If (Not (ds.Tables("VoucherAuditParticipants")) Is Nothing) Then
                MyBase.Tables.Add(New VoucherAuditParticipantsDataTable(ds.Tables("VoucherAuditParticipants")))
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
        Me.tableAgencyVouchersAudit = CType(MyBase.Tables("AgencyVouchersAudit"),AgencyVouchersAuditDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAgencyVouchersAudit) Is Nothing) Then
                Me.tableAgencyVouchersAudit.InitVars
            End If
        End If
        Me.tableVoucherAuditParticipants = CType(MyBase.Tables("VoucherAuditParticipants"),VoucherAuditParticipantsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVoucherAuditParticipants) Is Nothing) Then
                Me.tableVoucherAuditParticipants.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsAgencyVoucherAudit"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsAgencyVoucherAudit.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAgencyVouchersAudit = New AgencyVouchersAuditDataTable()
        MyBase.Tables.Add(Me.tableAgencyVouchersAudit)
        Me.tableVoucherAuditParticipants = New VoucherAuditParticipantsDataTable()
        MyBase.Tables.Add(Me.tableVoucherAuditParticipants)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAgencyVouchersAudit() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeVoucherAuditParticipants() As Boolean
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
        Dim ds As dsAgencyVoucherAudit = New dsAgencyVoucherAudit()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub AgencyVouchersAuditRowChangeEventHandler(ByVal sender As Object, ByVal e As AgencyVouchersAuditRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub VoucherAuditParticipantsRowChangeEventHandler(ByVal sender As Object, ByVal e As VoucherAuditParticipantsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class AgencyVouchersAuditDataTable
        Inherits Global.System.Data.TypedTableBase(Of AgencyVouchersAuditRow)
        
        Private columnVoucherSerialNumber As Global.System.Data.DataColumn
        
        Private columnClinicName As Global.System.Data.DataColumn
        
        Private columnMemberID As Global.System.Data.DataColumn
        
        Private columnHouseholdID As Global.System.Data.DataColumn
        
        Private columnHouseholdSize As Global.System.Data.DataColumn
        
        Private columnHouseholdAddress As Global.System.Data.DataColumn
        
        Private columnHouseholdCity As Global.System.Data.DataColumn
        
        Private columnHouseholdZip As Global.System.Data.DataColumn
        
        Private columnHouseholdCounty As Global.System.Data.DataColumn
        
        Private columnIncomeAmount As Global.System.Data.DataColumn
        
        Private columnIssueClinic As Global.System.Data.DataColumn
        
        Private columnDateOfBirth As Global.System.Data.DataColumn
        
        Private columnGender As Global.System.Data.DataColumn
        
        Private columnMedicalAid As Global.System.Data.DataColumn
        
        Private columnCertStartDate As Global.System.Data.DataColumn
        
        Private columnIssueDate As Global.System.Data.DataColumn
        
        Private columnStaffID As Global.System.Data.DataColumn
        
        Private columnVoidFlag As Global.System.Data.DataColumn
        
        Private columnVoidDate As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AgencyVouchersAudit"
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
        Public ReadOnly Property VoucherSerialNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoucherSerialNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemberIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemberID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdZip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdCountyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdCounty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IncomeAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncomeAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssueClinicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssueClinic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateOfBirthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateOfBirth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MedicalAidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedicalAid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CertStartDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCertStartDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssueDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StaffIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStaffID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VoidFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoidFlag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VoidDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoidDate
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As AgencyVouchersAuditRow
            Get
                Return CType(Me.Rows(index),AgencyVouchersAuditRow)
            End Get
        End Property
        
        Public Event AgencyVouchersAuditRowChanging As AgencyVouchersAuditRowChangeEventHandler
        
        Public Event AgencyVouchersAuditRowChanged As AgencyVouchersAuditRowChangeEventHandler
        
        Public Event AgencyVouchersAuditRowDeleting As AgencyVouchersAuditRowChangeEventHandler
        
        Public Event AgencyVouchersAuditRowDeleted As AgencyVouchersAuditRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAgencyVouchersAuditRow(ByVal row As AgencyVouchersAuditRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAgencyVouchersAuditRow( _
                    ByVal VoucherSerialNumber As String,  _
                    ByVal ClinicName As String,  _
                    ByVal MemberID As String,  _
                    ByVal HouseholdID As String,  _
                    ByVal HouseholdSize As String,  _
                    ByVal HouseholdAddress As String,  _
                    ByVal HouseholdCity As String,  _
                    ByVal HouseholdZip As String,  _
                    ByVal HouseholdCounty As String,  _
                    ByVal IncomeAmount As String,  _
                    ByVal IssueClinic As String,  _
                    ByVal DateOfBirth As String,  _
                    ByVal Gender As String,  _
                    ByVal MedicalAid As String,  _
                    ByVal CertStartDate As String,  _
                    ByVal IssueDate As String,  _
                    ByVal StaffID As String,  _
                    ByVal VoidFlag As String,  _
                    ByVal VoidDate As String) As AgencyVouchersAuditRow
            Dim rowAgencyVouchersAuditRow As AgencyVouchersAuditRow = CType(Me.NewRow,AgencyVouchersAuditRow)
            Dim columnValuesArray() As Object = New Object() {VoucherSerialNumber, ClinicName, MemberID, HouseholdID, HouseholdSize, HouseholdAddress, HouseholdCity, HouseholdZip, HouseholdCounty, IncomeAmount, IssueClinic, DateOfBirth, Gender, MedicalAid, CertStartDate, IssueDate, StaffID, VoidFlag, VoidDate}
            rowAgencyVouchersAuditRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAgencyVouchersAuditRow)
            Return rowAgencyVouchersAuditRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AgencyVouchersAuditDataTable = CType(MyBase.Clone,AgencyVouchersAuditDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AgencyVouchersAuditDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnVoucherSerialNumber = MyBase.Columns("VoucherSerialNumber")
            Me.columnClinicName = MyBase.Columns("ClinicName")
            Me.columnMemberID = MyBase.Columns("MemberID")
            Me.columnHouseholdID = MyBase.Columns("HouseholdID")
            Me.columnHouseholdSize = MyBase.Columns("HouseholdSize")
            Me.columnHouseholdAddress = MyBase.Columns("HouseholdAddress")
            Me.columnHouseholdCity = MyBase.Columns("HouseholdCity")
            Me.columnHouseholdZip = MyBase.Columns("HouseholdZip")
            Me.columnHouseholdCounty = MyBase.Columns("HouseholdCounty")
            Me.columnIncomeAmount = MyBase.Columns("IncomeAmount")
            Me.columnIssueClinic = MyBase.Columns("IssueClinic")
            Me.columnDateOfBirth = MyBase.Columns("DateOfBirth")
            Me.columnGender = MyBase.Columns("Gender")
            Me.columnMedicalAid = MyBase.Columns("MedicalAid")
            Me.columnCertStartDate = MyBase.Columns("CertStartDate")
            Me.columnIssueDate = MyBase.Columns("IssueDate")
            Me.columnStaffID = MyBase.Columns("StaffID")
            Me.columnVoidFlag = MyBase.Columns("VoidFlag")
            Me.columnVoidDate = MyBase.Columns("VoidDate")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnVoucherSerialNumber = New Global.System.Data.DataColumn("VoucherSerialNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherSerialNumber)
            Me.columnClinicName = New Global.System.Data.DataColumn("ClinicName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicName)
            Me.columnMemberID = New Global.System.Data.DataColumn("MemberID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemberID)
            Me.columnHouseholdID = New Global.System.Data.DataColumn("HouseholdID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdID)
            Me.columnHouseholdSize = New Global.System.Data.DataColumn("HouseholdSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdSize)
            Me.columnHouseholdAddress = New Global.System.Data.DataColumn("HouseholdAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdAddress)
            Me.columnHouseholdCity = New Global.System.Data.DataColumn("HouseholdCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdCity)
            Me.columnHouseholdZip = New Global.System.Data.DataColumn("HouseholdZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdZip)
            Me.columnHouseholdCounty = New Global.System.Data.DataColumn("HouseholdCounty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdCounty)
            Me.columnIncomeAmount = New Global.System.Data.DataColumn("IncomeAmount", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncomeAmount)
            Me.columnIssueClinic = New Global.System.Data.DataColumn("IssueClinic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssueClinic)
            Me.columnDateOfBirth = New Global.System.Data.DataColumn("DateOfBirth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateOfBirth)
            Me.columnGender = New Global.System.Data.DataColumn("Gender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGender)
            Me.columnMedicalAid = New Global.System.Data.DataColumn("MedicalAid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedicalAid)
            Me.columnCertStartDate = New Global.System.Data.DataColumn("CertStartDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCertStartDate)
            Me.columnIssueDate = New Global.System.Data.DataColumn("IssueDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssueDate)
            Me.columnStaffID = New Global.System.Data.DataColumn("StaffID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStaffID)
            Me.columnVoidFlag = New Global.System.Data.DataColumn("VoidFlag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoidFlag)
            Me.columnVoidDate = New Global.System.Data.DataColumn("VoidDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoidDate)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAgencyVouchersAuditRow() As AgencyVouchersAuditRow
            Return CType(Me.NewRow,AgencyVouchersAuditRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AgencyVouchersAuditRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AgencyVouchersAuditRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.AgencyVouchersAuditRowChangedEvent) Is Nothing) Then
                RaiseEvent AgencyVouchersAuditRowChanged(Me, New AgencyVouchersAuditRowChangeEvent(CType(e.Row,AgencyVouchersAuditRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.AgencyVouchersAuditRowChangingEvent) Is Nothing) Then
                RaiseEvent AgencyVouchersAuditRowChanging(Me, New AgencyVouchersAuditRowChangeEvent(CType(e.Row,AgencyVouchersAuditRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.AgencyVouchersAuditRowDeletedEvent) Is Nothing) Then
                RaiseEvent AgencyVouchersAuditRowDeleted(Me, New AgencyVouchersAuditRowChangeEvent(CType(e.Row,AgencyVouchersAuditRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.AgencyVouchersAuditRowDeletingEvent) Is Nothing) Then
                RaiseEvent AgencyVouchersAuditRowDeleting(Me, New AgencyVouchersAuditRowChangeEvent(CType(e.Row,AgencyVouchersAuditRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAgencyVouchersAuditRow(ByVal row As AgencyVouchersAuditRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsAgencyVoucherAudit = New dsAgencyVoucherAudit()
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
            attribute2.FixedValue = "AgencyVouchersAuditDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class VoucherAuditParticipantsDataTable
        Inherits Global.System.Data.TypedTableBase(Of VoucherAuditParticipantsRow)
        
        Private columnClinicName As Global.System.Data.DataColumn
        
        Private columnMemberID As Global.System.Data.DataColumn
        
        Private columnHouseholdID As Global.System.Data.DataColumn
        
        Private columnHouseholdSize As Global.System.Data.DataColumn
        
        Private columnHouseholdAddress As Global.System.Data.DataColumn
        
        Private columnHouseholdCity As Global.System.Data.DataColumn
        
        Private columnHouseholdZipCode As Global.System.Data.DataColumn
        
        Private columnHouseholdCounty As Global.System.Data.DataColumn
        
        Private columnAnnualIncome As Global.System.Data.DataColumn
        
        Private columnDateOfBirth As Global.System.Data.DataColumn
        
        Private columnGender As Global.System.Data.DataColumn
        
        Private columnMedicaid As Global.System.Data.DataColumn
        
        Private columnCertStartDate As Global.System.Data.DataColumn
        
        Private columnIssueDate As Global.System.Data.DataColumn
        
        Private columnStaffID As Global.System.Data.DataColumn
        
        Private columnVoidFlag As Global.System.Data.DataColumn
        
        Private columnVoidDate As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "VoucherAuditParticipants"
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
        Public ReadOnly Property ClinicNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MemberIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemberID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdSize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdZipCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdZipCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdCountyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdCounty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AnnualIncomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnualIncome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateOfBirthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateOfBirth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MedicaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMedicaid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CertStartDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCertStartDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssueDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StaffIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStaffID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VoidFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoidFlag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VoidDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoidDate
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As VoucherAuditParticipantsRow
            Get
                Return CType(Me.Rows(index),VoucherAuditParticipantsRow)
            End Get
        End Property
        
        Public Event VoucherAuditParticipantsRowChanging As VoucherAuditParticipantsRowChangeEventHandler
        
        Public Event VoucherAuditParticipantsRowChanged As VoucherAuditParticipantsRowChangeEventHandler
        
        Public Event VoucherAuditParticipantsRowDeleting As VoucherAuditParticipantsRowChangeEventHandler
        
        Public Event VoucherAuditParticipantsRowDeleted As VoucherAuditParticipantsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddVoucherAuditParticipantsRow(ByVal row As VoucherAuditParticipantsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddVoucherAuditParticipantsRow( _
                    ByVal ClinicName As String,  _
                    ByVal MemberID As String,  _
                    ByVal HouseholdID As String,  _
                    ByVal HouseholdSize As String,  _
                    ByVal HouseholdAddress As String,  _
                    ByVal HouseholdCity As String,  _
                    ByVal HouseholdZipCode As String,  _
                    ByVal HouseholdCounty As String,  _
                    ByVal AnnualIncome As String,  _
                    ByVal DateOfBirth As String,  _
                    ByVal Gender As String,  _
                    ByVal Medicaid As String,  _
                    ByVal CertStartDate As String,  _
                    ByVal IssueDate As String,  _
                    ByVal StaffID As String,  _
                    ByVal VoidFlag As String,  _
                    ByVal VoidDate As String) As VoucherAuditParticipantsRow
            Dim rowVoucherAuditParticipantsRow As VoucherAuditParticipantsRow = CType(Me.NewRow,VoucherAuditParticipantsRow)
            Dim columnValuesArray() As Object = New Object() {ClinicName, MemberID, HouseholdID, HouseholdSize, HouseholdAddress, HouseholdCity, HouseholdZipCode, HouseholdCounty, AnnualIncome, DateOfBirth, Gender, Medicaid, CertStartDate, IssueDate, StaffID, VoidFlag, VoidDate}
            rowVoucherAuditParticipantsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowVoucherAuditParticipantsRow)
            Return rowVoucherAuditParticipantsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VoucherAuditParticipantsDataTable = CType(MyBase.Clone,VoucherAuditParticipantsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VoucherAuditParticipantsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClinicName = MyBase.Columns("ClinicName")
            Me.columnMemberID = MyBase.Columns("MemberID")
            Me.columnHouseholdID = MyBase.Columns("HouseholdID")
            Me.columnHouseholdSize = MyBase.Columns("HouseholdSize")
            Me.columnHouseholdAddress = MyBase.Columns("HouseholdAddress")
            Me.columnHouseholdCity = MyBase.Columns("HouseholdCity")
            Me.columnHouseholdZipCode = MyBase.Columns("HouseholdZipCode")
            Me.columnHouseholdCounty = MyBase.Columns("HouseholdCounty")
            Me.columnAnnualIncome = MyBase.Columns("AnnualIncome")
            Me.columnDateOfBirth = MyBase.Columns("DateOfBirth")
            Me.columnGender = MyBase.Columns("Gender")
            Me.columnMedicaid = MyBase.Columns("Medicaid")
            Me.columnCertStartDate = MyBase.Columns("CertStartDate")
            Me.columnIssueDate = MyBase.Columns("IssueDate")
            Me.columnStaffID = MyBase.Columns("StaffID")
            Me.columnVoidFlag = MyBase.Columns("VoidFlag")
            Me.columnVoidDate = MyBase.Columns("VoidDate")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClinicName = New Global.System.Data.DataColumn("ClinicName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicName)
            Me.columnMemberID = New Global.System.Data.DataColumn("MemberID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemberID)
            Me.columnHouseholdID = New Global.System.Data.DataColumn("HouseholdID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdID)
            Me.columnHouseholdSize = New Global.System.Data.DataColumn("HouseholdSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdSize)
            Me.columnHouseholdAddress = New Global.System.Data.DataColumn("HouseholdAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdAddress)
            Me.columnHouseholdCity = New Global.System.Data.DataColumn("HouseholdCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdCity)
            Me.columnHouseholdZipCode = New Global.System.Data.DataColumn("HouseholdZipCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdZipCode)
            Me.columnHouseholdCounty = New Global.System.Data.DataColumn("HouseholdCounty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdCounty)
            Me.columnAnnualIncome = New Global.System.Data.DataColumn("AnnualIncome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnualIncome)
            Me.columnDateOfBirth = New Global.System.Data.DataColumn("DateOfBirth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateOfBirth)
            Me.columnGender = New Global.System.Data.DataColumn("Gender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGender)
            Me.columnMedicaid = New Global.System.Data.DataColumn("Medicaid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedicaid)
            Me.columnCertStartDate = New Global.System.Data.DataColumn("CertStartDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCertStartDate)
            Me.columnIssueDate = New Global.System.Data.DataColumn("IssueDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssueDate)
            Me.columnStaffID = New Global.System.Data.DataColumn("StaffID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStaffID)
            Me.columnVoidFlag = New Global.System.Data.DataColumn("VoidFlag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoidFlag)
            Me.columnVoidDate = New Global.System.Data.DataColumn("VoidDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoidDate)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewVoucherAuditParticipantsRow() As VoucherAuditParticipantsRow
            Return CType(Me.NewRow,VoucherAuditParticipantsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VoucherAuditParticipantsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VoucherAuditParticipantsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.VoucherAuditParticipantsRowChangedEvent) Is Nothing) Then
                RaiseEvent VoucherAuditParticipantsRowChanged(Me, New VoucherAuditParticipantsRowChangeEvent(CType(e.Row,VoucherAuditParticipantsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.VoucherAuditParticipantsRowChangingEvent) Is Nothing) Then
                RaiseEvent VoucherAuditParticipantsRowChanging(Me, New VoucherAuditParticipantsRowChangeEvent(CType(e.Row,VoucherAuditParticipantsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.VoucherAuditParticipantsRowDeletedEvent) Is Nothing) Then
                RaiseEvent VoucherAuditParticipantsRowDeleted(Me, New VoucherAuditParticipantsRowChangeEvent(CType(e.Row,VoucherAuditParticipantsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.VoucherAuditParticipantsRowDeletingEvent) Is Nothing) Then
                RaiseEvent VoucherAuditParticipantsRowDeleting(Me, New VoucherAuditParticipantsRowChangeEvent(CType(e.Row,VoucherAuditParticipantsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveVoucherAuditParticipantsRow(ByVal row As VoucherAuditParticipantsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsAgencyVoucherAudit = New dsAgencyVoucherAudit()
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
            attribute2.FixedValue = "VoucherAuditParticipantsDataTable"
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
        
        Private Sub VoucherAuditParticipantsDataTable_VoucherAuditParticipantsRowChanging(ByVal sender As Object, ByVal e As VoucherAuditParticipantsRowChangeEvent) Handles Me.VoucherAuditParticipantsRowChanging
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AgencyVouchersAuditRow
        Inherits Global.System.Data.DataRow
        
        Private tableAgencyVouchersAudit As AgencyVouchersAuditDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAgencyVouchersAudit = CType(Me.Table,AgencyVouchersAuditDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherSerialNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.VoucherSerialNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherSerialNumber' in table 'AgencyVouchersAudit' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.VoucherSerialNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.ClinicNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicName' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.ClinicNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemberID() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.MemberIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemberID' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.MemberIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdID() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.HouseholdIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdID' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.HouseholdIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.HouseholdSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdSize' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.HouseholdSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.HouseholdAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdAddress' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.HouseholdAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.HouseholdCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdCity' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.HouseholdCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdZip() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.HouseholdZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdZip' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.HouseholdZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdCounty() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.HouseholdCountyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdCounty' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.HouseholdCountyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IncomeAmount() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.IncomeAmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IncomeAmount' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.IncomeAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssueClinic() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.IssueClinicColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssueClinic' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.IssueClinicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateOfBirth() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.DateOfBirthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateOfBirth' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.DateOfBirthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.GenderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gender' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MedicalAid() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.MedicalAidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MedicalAid' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.MedicalAidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CertStartDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.CertStartDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CertStartDate' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.CertStartDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssueDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.IssueDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssueDate' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.IssueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StaffID() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.StaffIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StaffID' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.StaffIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoidFlag() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.VoidFlagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoidFlag' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.VoidFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoidDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgencyVouchersAudit.VoidDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoidDate' in table 'AgencyVouchersAudit' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgencyVouchersAudit.VoidDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoucherSerialNumberNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.VoucherSerialNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoucherSerialNumberNull()
            Me(Me.tableAgencyVouchersAudit.VoucherSerialNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicNameNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.ClinicNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicNameNull()
            Me(Me.tableAgencyVouchersAudit.ClinicNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemberIDNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.MemberIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemberIDNull()
            Me(Me.tableAgencyVouchersAudit.MemberIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdIDNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.HouseholdIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdIDNull()
            Me(Me.tableAgencyVouchersAudit.HouseholdIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdSizeNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.HouseholdSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdSizeNull()
            Me(Me.tableAgencyVouchersAudit.HouseholdSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdAddressNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.HouseholdAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdAddressNull()
            Me(Me.tableAgencyVouchersAudit.HouseholdAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdCityNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.HouseholdCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdCityNull()
            Me(Me.tableAgencyVouchersAudit.HouseholdCityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdZipNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.HouseholdZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdZipNull()
            Me(Me.tableAgencyVouchersAudit.HouseholdZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdCountyNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.HouseholdCountyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdCountyNull()
            Me(Me.tableAgencyVouchersAudit.HouseholdCountyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncomeAmountNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.IncomeAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncomeAmountNull()
            Me(Me.tableAgencyVouchersAudit.IncomeAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssueClinicNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.IssueClinicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssueClinicNull()
            Me(Me.tableAgencyVouchersAudit.IssueClinicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateOfBirthNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.DateOfBirthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateOfBirthNull()
            Me(Me.tableAgencyVouchersAudit.DateOfBirthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGenderNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.GenderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGenderNull()
            Me(Me.tableAgencyVouchersAudit.GenderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedicalAidNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.MedicalAidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedicalAidNull()
            Me(Me.tableAgencyVouchersAudit.MedicalAidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCertStartDateNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.CertStartDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCertStartDateNull()
            Me(Me.tableAgencyVouchersAudit.CertStartDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssueDateNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.IssueDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssueDateNull()
            Me(Me.tableAgencyVouchersAudit.IssueDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStaffIDNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.StaffIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStaffIDNull()
            Me(Me.tableAgencyVouchersAudit.StaffIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoidFlagNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.VoidFlagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoidFlagNull()
            Me(Me.tableAgencyVouchersAudit.VoidFlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoidDateNull() As Boolean
            Return Me.IsNull(Me.tableAgencyVouchersAudit.VoidDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoidDateNull()
            Me(Me.tableAgencyVouchersAudit.VoidDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class VoucherAuditParticipantsRow
        Inherits Global.System.Data.DataRow
        
        Private tableVoucherAuditParticipants As VoucherAuditParticipantsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVoucherAuditParticipants = CType(Me.Table,VoucherAuditParticipantsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicName() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.ClinicNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicName' in table 'VoucherAuditParticipants' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.ClinicNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemberID() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.MemberIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemberID' in table 'VoucherAuditParticipants' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.MemberIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdID() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.HouseholdIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdID' in table 'VoucherAuditParticipants' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.HouseholdIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.HouseholdSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdSize' in table 'VoucherAuditParticipants' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.HouseholdSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.HouseholdAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdAddress' in table 'VoucherAuditParticipants' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.HouseholdAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.HouseholdCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdCity' in table 'VoucherAuditParticipants' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.HouseholdCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdZipCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.HouseholdZipCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdZipCode' in table 'VoucherAuditParticipants' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.HouseholdZipCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdCounty() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.HouseholdCountyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdCounty' in table 'VoucherAuditParticipants' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.HouseholdCountyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AnnualIncome() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.AnnualIncomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnnualIncome' in table 'VoucherAuditParticipants' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.AnnualIncomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateOfBirth() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.DateOfBirthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateOfBirth' in table 'VoucherAuditParticipants' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.DateOfBirthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.GenderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gender' in table 'VoucherAuditParticipants' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Medicaid() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.MedicaidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Medicaid' in table 'VoucherAuditParticipants' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.MedicaidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CertStartDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.CertStartDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CertStartDate' in table 'VoucherAuditParticipants' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.CertStartDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssueDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.IssueDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssueDate' in table 'VoucherAuditParticipants' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.IssueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StaffID() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.StaffIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StaffID' in table 'VoucherAuditParticipants' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.StaffIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoidFlag() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.VoidFlagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoidFlag' in table 'VoucherAuditParticipants' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.VoidFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoidDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherAuditParticipants.VoidDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoidDate' in table 'VoucherAuditParticipants' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherAuditParticipants.VoidDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicNameNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.ClinicNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicNameNull()
            Me(Me.tableVoucherAuditParticipants.ClinicNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemberIDNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.MemberIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemberIDNull()
            Me(Me.tableVoucherAuditParticipants.MemberIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdIDNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.HouseholdIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdIDNull()
            Me(Me.tableVoucherAuditParticipants.HouseholdIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdSizeNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.HouseholdSizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdSizeNull()
            Me(Me.tableVoucherAuditParticipants.HouseholdSizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdAddressNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.HouseholdAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdAddressNull()
            Me(Me.tableVoucherAuditParticipants.HouseholdAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdCityNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.HouseholdCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdCityNull()
            Me(Me.tableVoucherAuditParticipants.HouseholdCityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdZipCodeNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.HouseholdZipCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdZipCodeNull()
            Me(Me.tableVoucherAuditParticipants.HouseholdZipCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdCountyNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.HouseholdCountyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdCountyNull()
            Me(Me.tableVoucherAuditParticipants.HouseholdCountyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnnualIncomeNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.AnnualIncomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnnualIncomeNull()
            Me(Me.tableVoucherAuditParticipants.AnnualIncomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateOfBirthNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.DateOfBirthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateOfBirthNull()
            Me(Me.tableVoucherAuditParticipants.DateOfBirthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGenderNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.GenderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGenderNull()
            Me(Me.tableVoucherAuditParticipants.GenderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMedicaidNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.MedicaidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMedicaidNull()
            Me(Me.tableVoucherAuditParticipants.MedicaidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCertStartDateNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.CertStartDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCertStartDateNull()
            Me(Me.tableVoucherAuditParticipants.CertStartDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssueDateNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.IssueDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssueDateNull()
            Me(Me.tableVoucherAuditParticipants.IssueDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStaffIDNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.StaffIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStaffIDNull()
            Me(Me.tableVoucherAuditParticipants.StaffIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoidFlagNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.VoidFlagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoidFlagNull()
            Me(Me.tableVoucherAuditParticipants.VoidFlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoidDateNull() As Boolean
            Return Me.IsNull(Me.tableVoucherAuditParticipants.VoidDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoidDateNull()
            Me(Me.tableVoucherAuditParticipants.VoidDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AgencyVouchersAuditRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As AgencyVouchersAuditRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AgencyVouchersAuditRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AgencyVouchersAuditRow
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
    Public Class VoucherAuditParticipantsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As VoucherAuditParticipantsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As VoucherAuditParticipantsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As VoucherAuditParticipantsRow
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
