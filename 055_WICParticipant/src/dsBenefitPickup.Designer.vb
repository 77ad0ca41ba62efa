Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsBenefitPickup"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsBenefitPickup
    Inherits Global.System.Data.DataSet
    
    Private tableParticipant As ParticipantDataTable
    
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
            If (Not (ds.Tables("Participant")) Is Nothing) Then
                MyBase.Tables.Add(New ParticipantDataTable(ds.Tables("Participant")))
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
    Public ReadOnly Property Participant() As ParticipantDataTable
        Get
            Return Me.tableParticipant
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
        Dim cln As dsBenefitPickup = CType(MyBase.Clone,dsBenefitPickup)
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
            If (Not (ds.Tables("Participant")) Is Nothing) Then
                MyBase.Tables.Add(New ParticipantDataTable(ds.Tables("Participant")))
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
        Me.tableParticipant = CType(MyBase.Tables("Participant"),ParticipantDataTable)
        If (initTable = true) Then
            If (Not (Me.tableParticipant) Is Nothing) Then
                Me.tableParticipant.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsBenefitPickup"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsBenefitPickup.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableParticipant = New ParticipantDataTable()
        MyBase.Tables.Add(Me.tableParticipant)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeParticipant() As Boolean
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
        Dim ds As dsBenefitPickup = New dsBenefitPickup()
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
    
    Public Delegate Sub ParticipantRowChangeEventHandler(ByVal sender As Object, ByVal e As ParticipantRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ParticipantDataTable
        Inherits Global.System.Data.TypedTableBase(Of ParticipantRow)
        
        Private columnGranteeId As Global.System.Data.DataColumn
        
        Private columnGranteeName As Global.System.Data.DataColumn
        
        Private columnAgencyId As Global.System.Data.DataColumn
        
        Private columnAgencyName As Global.System.Data.DataColumn
        
        Private columnClinicId As Global.System.Data.DataColumn
        
        Private columnClinicName As Global.System.Data.DataColumn
        
        Private columnClinicAddress As Global.System.Data.DataColumn
        
        Private columnClinicCity As Global.System.Data.DataColumn
        
        Private columnClinicState As Global.System.Data.DataColumn
        
        Private columnClinicZip As Global.System.Data.DataColumn
        
        Private columnClinicPhone As Global.System.Data.DataColumn
        
        Private columnHouseholdId As Global.System.Data.DataColumn
        
        Private columnHouseholdAddress As Global.System.Data.DataColumn
        
        Private columnHouseholdCity As Global.System.Data.DataColumn
        
        Private columnHouseholdState As Global.System.Data.DataColumn
        
        Private columnHouseholdZip As Global.System.Data.DataColumn
        
        Private columnHouseholdPhone As Global.System.Data.DataColumn
        
        Private columnStateWicId As Global.System.Data.DataColumn
        
        Private columnLastName As Global.System.Data.DataColumn
        
        Private columnFirstName As Global.System.Data.DataColumn
        
        Private columnMI As Global.System.Data.DataColumn
        
        Private columnBirthDate As Global.System.Data.DataColumn
        
        Private columnWicCategoryCd As Global.System.Data.DataColumn
        
        Private columnWicCategoryName As Global.System.Data.DataColumn
        
        Private columnCertificationId As Global.System.Data.DataColumn
        
        Private columnCertificationDueDate As Global.System.Data.DataColumn
        
        Private columnLastCheckLDTU As Global.System.Data.DataColumn
        
        Private columnTerminatedDate As Global.System.Data.DataColumn
        
        Private columnTerminatedReason As Global.System.Data.DataColumn
        
        Private columnLeadMemberId As Global.System.Data.DataColumn
        
        Private columnLeadMemberLastName As Global.System.Data.DataColumn
        
        Private columnLeadMemberFirstName As Global.System.Data.DataColumn
        
        Private columnLeadMemberMI As Global.System.Data.DataColumn
        
        Private columnLeadMemberCertificationDueDate As Global.System.Data.DataColumn
        
        Private columnLeadMemberLastCheckLDTU As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Participant"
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
        Public ReadOnly Property GranteeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGranteeId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GranteeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGranteeName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgencyIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgencyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicZip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdId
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
        Public ReadOnly Property HouseholdStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdZip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWicId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BirthDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicCategoryCdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicCategoryCd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicCategoryNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicCategoryName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CertificationIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCertificationId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CertificationDueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCertificationDueDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastCheckLDTUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastCheckLDTU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TerminatedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerminatedDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TerminatedReasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerminatedReason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeadMemberIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeadMemberId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeadMemberLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeadMemberLastName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeadMemberFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeadMemberFirstName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeadMemberMIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeadMemberMI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeadMemberCertificationDueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeadMemberCertificationDueDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeadMemberLastCheckLDTUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeadMemberLastCheckLDTU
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ParticipantRow
            Get
                Return CType(Me.Rows(index),ParticipantRow)
            End Get
        End Property
        
        Public Event ParticipantRowChanging As ParticipantRowChangeEventHandler
        
        Public Event ParticipantRowChanged As ParticipantRowChangeEventHandler
        
        Public Event ParticipantRowDeleting As ParticipantRowChangeEventHandler
        
        Public Event ParticipantRowDeleted As ParticipantRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddParticipantRow(ByVal row As ParticipantRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddParticipantRow( _
                    ByVal GranteeId As Integer,  _
                    ByVal GranteeName As String,  _
                    ByVal AgencyId As String,  _
                    ByVal AgencyName As String,  _
                    ByVal ClinicId As String,  _
                    ByVal ClinicName As String,  _
                    ByVal ClinicAddress As String,  _
                    ByVal ClinicCity As String,  _
                    ByVal ClinicState As String,  _
                    ByVal ClinicZip As String,  _
                    ByVal ClinicPhone As String,  _
                    ByVal HouseholdId As String,  _
                    ByVal HouseholdAddress As String,  _
                    ByVal HouseholdCity As String,  _
                    ByVal HouseholdState As String,  _
                    ByVal HouseholdZip As String,  _
                    ByVal HouseholdPhone As String,  _
                    ByVal StateWicId As String,  _
                    ByVal LastName As String,  _
                    ByVal FirstName As String,  _
                    ByVal MI As String,  _
                    ByVal BirthDate As Date,  _
                    ByVal WicCategoryCd As String,  _
                    ByVal WicCategoryName As String,  _
                    ByVal CertificationId As Integer,  _
                    ByVal CertificationDueDate As Date,  _
                    ByVal LastCheckLDTU As Date,
                    ByVal TerminatedDate As Date,
                    ByVal TerminatedReason As String,
                    ByVal LeadMemberId As String,  _
                    ByVal LeadMemberLastName As String,  _
                    ByVal LeadMemberFirstName As String,  _
                    ByVal LeadMemberMI As String,  _
                    ByVal LeadMemberCertificationDueDate As Date,  _
                    ByVal LeadMemberLastCheckLDTU As Date) As ParticipantRow
            Dim rowParticipantRow As ParticipantRow = CType(Me.NewRow,ParticipantRow)
            Dim columnValuesArray() As Object = New Object() {GranteeId, GranteeName, AgencyId, AgencyName, ClinicId, ClinicName, ClinicAddress, ClinicCity, ClinicState, ClinicZip, ClinicPhone, HouseholdId, HouseholdAddress, HouseholdCity, HouseholdState, HouseholdZip, HouseholdPhone, StateWicId, LastName, FirstName,MI, BirthDate, WicCategoryCd, WicCategoryName, CertificationId, CertificationDueDate, LastCheckLDTU, TerminatedDate, TerminatedReason, LeadMemberId, LeadMemberLastName, LeadMemberFirstName,LeadMemberMI, LeadMemberCertificationDueDate, LeadMemberLastCheckLDTU}
            rowParticipantRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowParticipantRow)
            Return rowParticipantRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ParticipantDataTable = CType(MyBase.Clone,ParticipantDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ParticipantDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnGranteeId = MyBase.Columns("GranteeId")
            Me.columnGranteeName = MyBase.Columns("GranteeName")
            Me.columnAgencyId = MyBase.Columns("AgencyId")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnClinicId = MyBase.Columns("ClinicId")
            Me.columnClinicName = MyBase.Columns("ClinicName")
            Me.columnClinicAddress = MyBase.Columns("ClinicAddress")
            Me.columnClinicCity = MyBase.Columns("ClinicCity")
            Me.columnClinicState = MyBase.Columns("ClinicState")
            Me.columnClinicZip = MyBase.Columns("ClinicZip")
            Me.columnClinicPhone = MyBase.Columns("ClinicPhone")
            Me.columnHouseholdId = MyBase.Columns("HouseholdId")
            Me.columnHouseholdAddress = MyBase.Columns("HouseholdAddress")
            Me.columnHouseholdCity = MyBase.Columns("HouseholdCity")
            Me.columnHouseholdState = MyBase.Columns("HouseholdState")
            Me.columnHouseholdZip = MyBase.Columns("HouseholdZip")
            Me.columnHouseholdPhone = MyBase.Columns("HouseholdPhone")
            Me.columnStateWicId = MyBase.Columns("StateWicId")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnMI = MyBase.Columns("MI")
            Me.columnBirthDate = MyBase.Columns("BirthDate")
            Me.columnWicCategoryCd = MyBase.Columns("WicCategoryCd")
            Me.columnWicCategoryName = MyBase.Columns("WicCategoryName")
            Me.columnCertificationId = MyBase.Columns("CertificationId")
            Me.columnCertificationDueDate = MyBase.Columns("CertificationDueDate")
            Me.columnLastCheckLDTU = MyBase.Columns("LastCheckLDTU")
            Me.columnTerminatedDate = MyBase.Columns("TerminatedDate")
            Me.columnTerminatedReason = MyBase.Columns("TerminatedReason")
            Me.columnLeadMemberId = MyBase.Columns("LeadMemberId")
            Me.columnLeadMemberLastName = MyBase.Columns("LeadMemberLastName")
            Me.columnLeadMemberFirstName = MyBase.Columns("LeadMemberFirstName")
            Me.columnLeadMemberMI = MyBase.Columns("LeadMemberMI")
            Me.columnLeadMemberCertificationDueDate = MyBase.Columns("LeadMemberCertificationDueDate")
            Me.columnLeadMemberLastCheckLDTU = MyBase.Columns("LeadMemberLastCheckLDTU")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnGranteeId = New Global.System.Data.DataColumn("GranteeId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGranteeId)
            Me.columnGranteeName = New Global.System.Data.DataColumn("GranteeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGranteeName)
            Me.columnAgencyId = New Global.System.Data.DataColumn("AgencyId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyId)
            Me.columnAgencyName = New Global.System.Data.DataColumn("AgencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyName)
            Me.columnClinicId = New Global.System.Data.DataColumn("ClinicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicId)
            Me.columnClinicName = New Global.System.Data.DataColumn("ClinicName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicName)
            Me.columnClinicAddress = New Global.System.Data.DataColumn("ClinicAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicAddress)
            Me.columnClinicCity = New Global.System.Data.DataColumn("ClinicCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicCity)
            Me.columnClinicState = New Global.System.Data.DataColumn("ClinicState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicState)
            Me.columnClinicZip = New Global.System.Data.DataColumn("ClinicZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicZip)
            Me.columnClinicPhone = New Global.System.Data.DataColumn("ClinicPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicPhone)
            Me.columnHouseholdId = New Global.System.Data.DataColumn("HouseholdId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdId)
            Me.columnHouseholdAddress = New Global.System.Data.DataColumn("HouseholdAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdAddress)
            Me.columnHouseholdCity = New Global.System.Data.DataColumn("HouseholdCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdCity)
            Me.columnHouseholdState = New Global.System.Data.DataColumn("HouseholdState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdState)
            Me.columnHouseholdZip = New Global.System.Data.DataColumn("HouseholdZip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdZip)
            Me.columnHouseholdPhone = New Global.System.Data.DataColumn("HouseholdPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdPhone)
            Me.columnStateWicId = New Global.System.Data.DataColumn("StateWicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWicId)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnMI = New Global.System.Data.DataColumn("MI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMI)
            Me.columnBirthDate = New Global.System.Data.DataColumn("BirthDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirthDate)
            Me.columnWicCategoryCd = New Global.System.Data.DataColumn("WicCategoryCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicCategoryCd)
            Me.columnWicCategoryName = New Global.System.Data.DataColumn("WicCategoryName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicCategoryName)
            Me.columnCertificationId = New Global.System.Data.DataColumn("CertificationId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCertificationId)
            Me.columnCertificationDueDate = New Global.System.Data.DataColumn("CertificationDueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCertificationDueDate)
            Me.columnLastCheckLDTU = New Global.System.Data.DataColumn("LastCheckLDTU", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastCheckLDTU)
            Me.columnTerminatedDate = New Global.System.Data.DataColumn("TerminatedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerminatedDate)
            Me.columnTerminatedReason = New Global.System.Data.DataColumn("TerminatedReason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerminatedReason)
            Me.columnLeadMemberId = New Global.System.Data.DataColumn("LeadMemberId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeadMemberId)
            Me.columnLeadMemberLastName = New Global.System.Data.DataColumn("LeadMemberLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeadMemberLastName)
            Me.columnLeadMemberFirstName = New Global.System.Data.DataColumn("LeadMemberFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeadMemberFirstName)
            Me.columnLeadMemberMI = New Global.System.Data.DataColumn("LeadMemberMI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeadMemberMI)
            Me.columnLeadMemberCertificationDueDate = New Global.System.Data.DataColumn("LeadMemberCertificationDueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeadMemberCertificationDueDate)
            Me.columnLeadMemberLastCheckLDTU = New Global.System.Data.DataColumn("LeadMemberLastCheckLDTU", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeadMemberLastCheckLDTU)
            Me.columnClinicPhone.Caption = "Clinic Phone"
            Me.columnBirthDate.Caption = "DateOfBirth"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewParticipantRow() As ParticipantRow
            Return CType(Me.NewRow,ParticipantRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ParticipantRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ParticipantRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ParticipantRowChangedEvent) Is Nothing) Then
                RaiseEvent ParticipantRowChanged(Me, New ParticipantRowChangeEvent(CType(e.Row,ParticipantRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ParticipantRowChangingEvent) Is Nothing) Then
                RaiseEvent ParticipantRowChanging(Me, New ParticipantRowChangeEvent(CType(e.Row,ParticipantRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ParticipantRowDeletedEvent) Is Nothing) Then
                RaiseEvent ParticipantRowDeleted(Me, New ParticipantRowChangeEvent(CType(e.Row,ParticipantRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ParticipantRowDeletingEvent) Is Nothing) Then
                RaiseEvent ParticipantRowDeleting(Me, New ParticipantRowChangeEvent(CType(e.Row,ParticipantRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveParticipantRow(ByVal row As ParticipantRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBenefitPickup = New dsBenefitPickup()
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
            attribute2.FixedValue = "ParticipantDataTable"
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
    Partial Public Class ParticipantRow
        Inherits Global.System.Data.DataRow
        
        Private tableParticipant As ParticipantDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableParticipant = CType(Me.Table,ParticipantDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.GranteeIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeId' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.GranteeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.GranteeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeName' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.GranteeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyId() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.AgencyIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyId' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.AgencyIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.AgencyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyName' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.AgencyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicId() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.ClinicIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicId' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.ClinicIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicName() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.ClinicNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicName' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.ClinicNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.ClinicAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicAddress' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.ClinicAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.ClinicCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicCity' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.ClinicCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicState() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.ClinicStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicState' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.ClinicStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicZip() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.ClinicZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicZip' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.ClinicZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.ClinicPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicPhone' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.ClinicPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdId() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.HouseholdIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdId' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.HouseholdIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.HouseholdAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdAddress' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.HouseholdAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.HouseholdCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdCity' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.HouseholdCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdState() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.HouseholdStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdState' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.HouseholdStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdZip() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.HouseholdZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdZip' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.HouseholdZipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.HouseholdPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdPhone' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.HouseholdPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWicId() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.StateWicIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWicId' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.StateWicIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.LastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastName' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.LastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstName() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.FirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstName' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.FirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MI() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.MIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MI' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.MIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BirthDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.BirthDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BirthDate' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.BirthDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicCategoryCd() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.WicCategoryCdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicCategoryCd' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.WicCategoryCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicCategoryName() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.WicCategoryNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicCategoryName' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.WicCategoryNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CertificationId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.CertificationIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CertificationId' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.CertificationIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CertificationDueDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.CertificationDueDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CertificationDueDate' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.CertificationDueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastCheckLDTU() As Date
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.LastCheckLDTUColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastCheckLDTU' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.LastCheckLDTUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TerminatedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.TerminatedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TerminatedDate' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.TerminatedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TerminatedReason() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.TerminatedReasonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TerminatedReason' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.TerminatedReasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeadMemberId() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.LeadMemberIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeadMemberId' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.LeadMemberIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeadMemberLastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.LeadMemberLastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeadMemberLastName' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.LeadMemberLastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeadMemberFirstName() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.LeadMemberFirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeadMemberFirstName' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.LeadMemberFirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeadMemberMI() As String
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.LeadMemberMIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeadMemberMI' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.LeadMemberMIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeadMemberCertificationDueDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.LeadMemberCertificationDueDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeadMemberCertificationDueDate' in table 'Participant' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.LeadMemberCertificationDueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeadMemberLastCheckLDTU() As Date
            Get
                Try 
                    Return CType(Me(Me.tableParticipant.LeadMemberLastCheckLDTUColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeadMemberLastCheckLDTU' in table 'Participant' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableParticipant.LeadMemberLastCheckLDTUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeIdNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.GranteeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeIdNull()
            Me(Me.tableParticipant.GranteeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeNameNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.GranteeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeNameNull()
            Me(Me.tableParticipant.GranteeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIdNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.AgencyIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIdNull()
            Me(Me.tableParticipant.AgencyIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.AgencyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyNameNull()
            Me(Me.tableParticipant.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicIdNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.ClinicIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicIdNull()
            Me(Me.tableParticipant.ClinicIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicNameNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.ClinicNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicNameNull()
            Me(Me.tableParticipant.ClinicNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicAddressNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.ClinicAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicAddressNull()
            Me(Me.tableParticipant.ClinicAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicCityNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.ClinicCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicCityNull()
            Me(Me.tableParticipant.ClinicCityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicStateNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.ClinicStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicStateNull()
            Me(Me.tableParticipant.ClinicStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicZipNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.ClinicZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicZipNull()
            Me(Me.tableParticipant.ClinicZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicPhoneNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.ClinicPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicPhoneNull()
            Me(Me.tableParticipant.ClinicPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdIdNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.HouseholdIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdIdNull()
            Me(Me.tableParticipant.HouseholdIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdAddressNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.HouseholdAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdAddressNull()
            Me(Me.tableParticipant.HouseholdAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdCityNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.HouseholdCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdCityNull()
            Me(Me.tableParticipant.HouseholdCityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdStateNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.HouseholdStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdStateNull()
            Me(Me.tableParticipant.HouseholdStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdZipNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.HouseholdZipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdZipNull()
            Me(Me.tableParticipant.HouseholdZipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdPhoneNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.HouseholdPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdPhoneNull()
            Me(Me.tableParticipant.HouseholdPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateWicIdNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.StateWicIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateWicIdNull()
            Me(Me.tableParticipant.StateWicIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.LastNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastNameNull()
            Me(Me.tableParticipant.LastNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.FirstNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirstNameNull()
            Me(Me.tableParticipant.FirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMINull() As Boolean
            Return Me.IsNull(Me.tableParticipant.MIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMINull()
            Me(Me.tableParticipant.MIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBirthDateNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.BirthDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBirthDateNull()
            Me(Me.tableParticipant.BirthDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicCategoryCdNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.WicCategoryCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicCategoryCdNull()
            Me(Me.tableParticipant.WicCategoryCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicCategoryNameNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.WicCategoryNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicCategoryNameNull()
            Me(Me.tableParticipant.WicCategoryNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCertificationIdNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.CertificationIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCertificationIdNull()
            Me(Me.tableParticipant.CertificationIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCertificationDueDateNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.CertificationDueDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCertificationDueDateNull()
            Me(Me.tableParticipant.CertificationDueDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastCheckLDTUNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.LastCheckLDTUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastCheckLDTUNull()
            Me(Me.tableParticipant.LastCheckLDTUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTerminatedDateNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.TerminatedDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTerminatedDateNull()
            Me(Me.tableParticipant.TerminatedDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTerminatedReasonNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.TerminatedReasonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTerminatedReasonNull()
            Me(Me.tableParticipant.TerminatedReasonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeadMemberIdNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.LeadMemberIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeadMemberIdNull()
            Me(Me.tableParticipant.LeadMemberIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeadMemberLastNameNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.LeadMemberLastNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeadMemberLastNameNull()
            Me(Me.tableParticipant.LeadMemberLastNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeadMemberFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.LeadMemberFirstNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeadMemberFirstNameNull()
            Me(Me.tableParticipant.LeadMemberFirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeadMemberMINull() As Boolean
            Return Me.IsNull(Me.tableParticipant.LeadMemberMIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeadMemberMINull()
            Me(Me.tableParticipant.LeadMemberMIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeadMemberCertificationDueDateNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.LeadMemberCertificationDueDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeadMemberCertificationDueDateNull()
            Me(Me.tableParticipant.LeadMemberCertificationDueDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeadMemberLastCheckLDTUNull() As Boolean
            Return Me.IsNull(Me.tableParticipant.LeadMemberLastCheckLDTUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeadMemberLastCheckLDTUNull()
            Me(Me.tableParticipant.LeadMemberLastCheckLDTUColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ParticipantRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ParticipantRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ParticipantRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ParticipantRow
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
