Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsPCContactPending"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsPCContactPending
    Inherits Global.System.Data.DataSet
    
    Private tableTopic As TopicDataTable
    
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
            If (Not (ds.Tables("Topic")) Is Nothing) Then
                MyBase.Tables.Add(New TopicDataTable(ds.Tables("Topic")))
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
    Public ReadOnly Property Topic() As TopicDataTable
        Get
            Return Me.tableTopic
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
        Dim cln As dsPCContactPending = CType(MyBase.Clone,dsPCContactPending)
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
            If (Not (ds.Tables("Topic")) Is Nothing) Then
                MyBase.Tables.Add(New TopicDataTable(ds.Tables("Topic")))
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
        Me.tableTopic = CType(MyBase.Tables("Topic"),TopicDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTopic) Is Nothing) Then
                Me.tableTopic.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsPCContactPending"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsPCContactPending.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTopic = New TopicDataTable()
        MyBase.Tables.Add(Me.tableTopic)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTopic() As Boolean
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
        Dim ds As dsPCContactPending = New dsPCContactPending()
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
    
    Public Delegate Sub TopicRowChangeEventHandler(ByVal sender As Object, ByVal e As TopicRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TopicDataTable
        Inherits Global.System.Data.TypedTableBase(Of TopicRow)
        
        Private columnGranteeId As Global.System.Data.DataColumn
        
        Private columnGranteeName As Global.System.Data.DataColumn
        
        Private columnAgencyId As Global.System.Data.DataColumn
        
        Private columnAgencyName As Global.System.Data.DataColumn
        
        Private columnClinicId As Global.System.Data.DataColumn
        
        Private columnClinicName As Global.System.Data.DataColumn
        
        Private columnStateWicId As Global.System.Data.DataColumn
        
        Private columnMotherName As Global.System.Data.DataColumn
        
        Private columnLastReferralDate As Global.System.Data.DataColumn
        
        Private columnLastPCContactDate As Global.System.Data.DataColumn
        
        Private columnCounselorName As Global.System.Data.DataColumn
        
        Private columnHouseholdId As Global.System.Data.DataColumn
        
        Private columnMailAddress As Global.System.Data.DataColumn
        
        Private columnMailAddress2 As Global.System.Data.DataColumn
        
        Private columnTelephone As Global.System.Data.DataColumn
        
        Private columnLastCheckUseDate As Global.System.Data.DataColumn
        
        Private columnChildStateWicId As Global.System.Data.DataColumn
        
        Private columnChildName As Global.System.Data.DataColumn
        
        Private columnActualDeliveryDate As Global.System.Data.DataColumn
        
        Private columnBreastfeedingDurationDays As Global.System.Data.DataColumn
        
        Private columnFormulaAgeDays As Global.System.Data.DataColumn
        
        Private columnFormulaAmount As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Topic"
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
        Public ReadOnly Property StateWicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWicId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MotherNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMotherName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastReferralDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastReferralDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastPCContactDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastPCContactDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CounselorNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCounselorName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MailAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MailAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMailAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TelephoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTelephone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastCheckUseDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastCheckUseDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildStateWicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildStateWicId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActualDeliveryDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActualDeliveryDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BreastfeedingDurationDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBreastfeedingDurationDays
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FormulaAgeDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormulaAgeDays
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FormulaAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormulaAmount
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TopicRow
            Get
                Return CType(Me.Rows(index),TopicRow)
            End Get
        End Property
        
        Public Event TopicRowChanging As TopicRowChangeEventHandler
        
        Public Event TopicRowChanged As TopicRowChangeEventHandler
        
        Public Event TopicRowDeleting As TopicRowChangeEventHandler
        
        Public Event TopicRowDeleted As TopicRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTopicRow(ByVal row As TopicRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTopicRow( _
                    ByVal GranteeId As Integer,  _
                    ByVal GranteeName As String,  _
                    ByVal AgencyId As String,  _
                    ByVal AgencyName As String,  _
                    ByVal ClinicId As String,  _
                    ByVal ClinicName As String,  _
                    ByVal StateWicId As String,  _
                    ByVal MotherName As String,  _
                    ByVal LastReferralDate As Date,  _
                    ByVal LastPCContactDate As Date,  _
                    ByVal CounselorName As String,  _
                    ByVal HouseholdId As String,  _
                    ByVal MailAddress As String,  _
                    ByVal MailAddress2 As String,  _
                    ByVal Telephone As String,  _
                    ByVal LastCheckUseDate As Date,  _
                    ByVal ChildStateWicId As String,  _
                    ByVal ChildName As String,  _
                    ByVal ActualDeliveryDate As Date,  _
                    ByVal BreastfeedingDurationDays As Integer,  _
                    ByVal FormulaAgeDays As String,  _
                    ByVal FormulaAmount As Integer) As TopicRow
            Dim rowTopicRow As TopicRow = CType(Me.NewRow,TopicRow)
            Dim columnValuesArray() As Object = New Object() {GranteeId, GranteeName, AgencyId, AgencyName, ClinicId, ClinicName, StateWicId, MotherName, LastReferralDate, LastPCContactDate, CounselorName, HouseholdId, MailAddress, MailAddress2, Telephone, LastCheckUseDate, ChildStateWicId, ChildName, ActualDeliveryDate, BreastfeedingDurationDays, FormulaAgeDays, FormulaAmount}
            rowTopicRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTopicRow)
            Return rowTopicRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TopicDataTable = CType(MyBase.Clone,TopicDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TopicDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnGranteeId = MyBase.Columns("GranteeId")
            Me.columnGranteeName = MyBase.Columns("GranteeName")
            Me.columnAgencyId = MyBase.Columns("AgencyId")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnClinicId = MyBase.Columns("ClinicId")
            Me.columnClinicName = MyBase.Columns("ClinicName")
            Me.columnStateWicId = MyBase.Columns("StateWicId")
            Me.columnMotherName = MyBase.Columns("MotherName")
            Me.columnLastReferralDate = MyBase.Columns("LastReferralDate")
            Me.columnLastPCContactDate = MyBase.Columns("LastPCContactDate")
            Me.columnCounselorName = MyBase.Columns("CounselorName")
            Me.columnHouseholdId = MyBase.Columns("HouseholdId")
            Me.columnMailAddress = MyBase.Columns("MailAddress")
            Me.columnMailAddress2 = MyBase.Columns("MailAddress2")
            Me.columnTelephone = MyBase.Columns("Telephone")
            Me.columnLastCheckUseDate = MyBase.Columns("LastCheckUseDate")
            Me.columnChildStateWicId = MyBase.Columns("ChildStateWicId")
            Me.columnChildName = MyBase.Columns("ChildName")
            Me.columnActualDeliveryDate = MyBase.Columns("ActualDeliveryDate")
            Me.columnBreastfeedingDurationDays = MyBase.Columns("BreastfeedingDurationDays")
            Me.columnFormulaAgeDays = MyBase.Columns("FormulaAgeDays")
            Me.columnFormulaAmount = MyBase.Columns("FormulaAmount")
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
            Me.columnStateWicId = New Global.System.Data.DataColumn("StateWicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWicId)
            Me.columnMotherName = New Global.System.Data.DataColumn("MotherName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMotherName)
            Me.columnLastReferralDate = New Global.System.Data.DataColumn("LastReferralDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastReferralDate)
            Me.columnLastPCContactDate = New Global.System.Data.DataColumn("LastPCContactDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastPCContactDate)
            Me.columnCounselorName = New Global.System.Data.DataColumn("CounselorName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCounselorName)
            Me.columnHouseholdId = New Global.System.Data.DataColumn("HouseholdId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdId)
            Me.columnMailAddress = New Global.System.Data.DataColumn("MailAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailAddress)
            Me.columnMailAddress2 = New Global.System.Data.DataColumn("MailAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMailAddress2)
            Me.columnTelephone = New Global.System.Data.DataColumn("Telephone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelephone)
            Me.columnLastCheckUseDate = New Global.System.Data.DataColumn("LastCheckUseDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastCheckUseDate)
            Me.columnChildStateWicId = New Global.System.Data.DataColumn("ChildStateWicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildStateWicId)
            Me.columnChildName = New Global.System.Data.DataColumn("ChildName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildName)
            Me.columnActualDeliveryDate = New Global.System.Data.DataColumn("ActualDeliveryDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualDeliveryDate)
            Me.columnBreastfeedingDurationDays = New Global.System.Data.DataColumn("BreastfeedingDurationDays", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBreastfeedingDurationDays)
            Me.columnFormulaAgeDays = New Global.System.Data.DataColumn("FormulaAgeDays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormulaAgeDays)
            Me.columnFormulaAmount = New Global.System.Data.DataColumn("FormulaAmount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormulaAmount)
            Me.columnGranteeId.Caption = "Grantee ID"
            Me.columnGranteeName.Caption = "Grantee Name"
            Me.columnAgencyId.Caption = "Agency ID"
            Me.columnAgencyName.Caption = "Agency Name"
            Me.columnClinicId.Caption = "Clinic ID"
            Me.columnClinicName.Caption = "Clinic Name"
            Me.columnStateWicId.Caption = "Mother WIC ID"
            Me.columnMotherName.Caption = "Mother Name"
            Me.columnLastReferralDate.Caption = "Last Referral Date"
            Me.columnLastPCContactDate.Caption = "Last Contact"
            Me.columnCounselorName.Caption = "Counselor"
            Me.columnHouseholdId.Caption = "Household ID"
            Me.columnMailAddress.Caption = "Address 1"
            Me.columnMailAddress2.Caption = "Address 2"
            Me.columnLastCheckUseDate.Caption = "Last Date to Use"
            Me.columnChildStateWicId.Caption = "Child WIC ID"
            Me.columnChildName.Caption = "Child Name"
            Me.columnActualDeliveryDate.Caption = "Delivery"
            Me.columnBreastfeedingDurationDays.Caption = "Breastfeeding Days"
            Me.columnFormulaAgeDays.Caption = "Formula Age"
            Me.columnFormulaAmount.Caption = "Formula Amount"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTopicRow() As TopicRow
            Return CType(Me.NewRow,TopicRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TopicRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TopicRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TopicRowChangedEvent) Is Nothing) Then
                RaiseEvent TopicRowChanged(Me, New TopicRowChangeEvent(CType(e.Row,TopicRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TopicRowChangingEvent) Is Nothing) Then
                RaiseEvent TopicRowChanging(Me, New TopicRowChangeEvent(CType(e.Row,TopicRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TopicRowDeletedEvent) Is Nothing) Then
                RaiseEvent TopicRowDeleted(Me, New TopicRowChangeEvent(CType(e.Row,TopicRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TopicRowDeletingEvent) Is Nothing) Then
                RaiseEvent TopicRowDeleting(Me, New TopicRowChangeEvent(CType(e.Row,TopicRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTopicRow(ByVal row As TopicRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsPCContactPending = New dsPCContactPending()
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
            attribute2.FixedValue = "TopicDataTable"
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
    Partial Public Class TopicRow
        Inherits Global.System.Data.DataRow
        
        Private tableTopic As TopicDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTopic = CType(Me.Table,TopicDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTopic.GranteeIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeId' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.GranteeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.GranteeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeName' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.GranteeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyId() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.AgencyIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyId' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.AgencyIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.AgencyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyName' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.AgencyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicId() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.ClinicIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicId' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.ClinicIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.ClinicNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicName' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.ClinicNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWicId() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.StateWicIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWicId' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.StateWicIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MotherName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.MotherNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MotherName' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.MotherNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastReferralDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTopic.LastReferralDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastReferralDate' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.LastReferralDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastPCContactDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTopic.LastPCContactDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastPCContactDate' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.LastPCContactDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CounselorName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.CounselorNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CounselorName' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.CounselorNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdId() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.HouseholdIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdId' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.HouseholdIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MailAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.MailAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailAddress' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.MailAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MailAddress2() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.MailAddress2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MailAddress2' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.MailAddress2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Telephone() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.TelephoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Telephone' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.TelephoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastCheckUseDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTopic.LastCheckUseDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastCheckUseDate' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.LastCheckUseDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildStateWicId() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.ChildStateWicIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildStateWicId' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.ChildStateWicIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.ChildNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildName' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.ChildNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ActualDeliveryDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTopic.ActualDeliveryDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualDeliveryDate' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.ActualDeliveryDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BreastfeedingDurationDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTopic.BreastfeedingDurationDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BreastfeedingDurationDays' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.BreastfeedingDurationDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormulaAgeDays() As String
            Get
                Try 
                    Return CType(Me(Me.tableTopic.FormulaAgeDaysColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormulaAgeDays' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.FormulaAgeDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormulaAmount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTopic.FormulaAmountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormulaAmount' in table 'Topic' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTopic.FormulaAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeIdNull() As Boolean
            Return Me.IsNull(Me.tableTopic.GranteeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeIdNull()
            Me(Me.tableTopic.GranteeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeNameNull() As Boolean
            Return Me.IsNull(Me.tableTopic.GranteeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeNameNull()
            Me(Me.tableTopic.GranteeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIdNull() As Boolean
            Return Me.IsNull(Me.tableTopic.AgencyIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIdNull()
            Me(Me.tableTopic.AgencyIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableTopic.AgencyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyNameNull()
            Me(Me.tableTopic.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicIdNull() As Boolean
            Return Me.IsNull(Me.tableTopic.ClinicIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicIdNull()
            Me(Me.tableTopic.ClinicIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicNameNull() As Boolean
            Return Me.IsNull(Me.tableTopic.ClinicNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicNameNull()
            Me(Me.tableTopic.ClinicNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateWicIdNull() As Boolean
            Return Me.IsNull(Me.tableTopic.StateWicIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateWicIdNull()
            Me(Me.tableTopic.StateWicIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMotherNameNull() As Boolean
            Return Me.IsNull(Me.tableTopic.MotherNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMotherNameNull()
            Me(Me.tableTopic.MotherNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastReferralDateNull() As Boolean
            Return Me.IsNull(Me.tableTopic.LastReferralDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastReferralDateNull()
            Me(Me.tableTopic.LastReferralDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastPCContactDateNull() As Boolean
            Return Me.IsNull(Me.tableTopic.LastPCContactDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastPCContactDateNull()
            Me(Me.tableTopic.LastPCContactDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCounselorNameNull() As Boolean
            Return Me.IsNull(Me.tableTopic.CounselorNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCounselorNameNull()
            Me(Me.tableTopic.CounselorNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdIdNull() As Boolean
            Return Me.IsNull(Me.tableTopic.HouseholdIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdIdNull()
            Me(Me.tableTopic.HouseholdIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMailAddressNull() As Boolean
            Return Me.IsNull(Me.tableTopic.MailAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMailAddressNull()
            Me(Me.tableTopic.MailAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMailAddress2Null() As Boolean
            Return Me.IsNull(Me.tableTopic.MailAddress2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMailAddress2Null()
            Me(Me.tableTopic.MailAddress2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTelephoneNull() As Boolean
            Return Me.IsNull(Me.tableTopic.TelephoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTelephoneNull()
            Me(Me.tableTopic.TelephoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastCheckUseDateNull() As Boolean
            Return Me.IsNull(Me.tableTopic.LastCheckUseDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastCheckUseDateNull()
            Me(Me.tableTopic.LastCheckUseDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildStateWicIdNull() As Boolean
            Return Me.IsNull(Me.tableTopic.ChildStateWicIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildStateWicIdNull()
            Me(Me.tableTopic.ChildStateWicIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildNameNull() As Boolean
            Return Me.IsNull(Me.tableTopic.ChildNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildNameNull()
            Me(Me.tableTopic.ChildNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActualDeliveryDateNull() As Boolean
            Return Me.IsNull(Me.tableTopic.ActualDeliveryDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActualDeliveryDateNull()
            Me(Me.tableTopic.ActualDeliveryDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBreastfeedingDurationDaysNull() As Boolean
            Return Me.IsNull(Me.tableTopic.BreastfeedingDurationDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBreastfeedingDurationDaysNull()
            Me(Me.tableTopic.BreastfeedingDurationDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormulaAgeDaysNull() As Boolean
            Return Me.IsNull(Me.tableTopic.FormulaAgeDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormulaAgeDaysNull()
            Me(Me.tableTopic.FormulaAgeDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormulaAmountNull() As Boolean
            Return Me.IsNull(Me.tableTopic.FormulaAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormulaAmountNull()
            Me(Me.tableTopic.FormulaAmountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TopicRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TopicRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TopicRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TopicRow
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
