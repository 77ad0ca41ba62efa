Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ds_uspGetParticipantsForBatch"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class ds_uspGetParticipantsForBatch
    Inherits Global.System.Data.DataSet
    
    Private tabledtGetParticipantsForBatch As dtGetParticipantsForBatchDataTable
    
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
            If (Not (ds.Tables("dtGetParticipantsForBatch")) Is Nothing) Then
                MyBase.Tables.Add(New dtGetParticipantsForBatchDataTable(ds.Tables("dtGetParticipantsForBatch")))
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
    Public ReadOnly Property dtGetParticipantsForBatch() As dtGetParticipantsForBatchDataTable
        Get
            Return Me.tabledtGetParticipantsForBatch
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
        Dim cln As ds_uspGetParticipantsForBatch = CType(MyBase.Clone,ds_uspGetParticipantsForBatch)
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
            If (Not (ds.Tables("dtGetParticipantsForBatch")) Is Nothing) Then
                MyBase.Tables.Add(New dtGetParticipantsForBatchDataTable(ds.Tables("dtGetParticipantsForBatch")))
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
        Me.tabledtGetParticipantsForBatch = CType(MyBase.Tables("dtGetParticipantsForBatch"),dtGetParticipantsForBatchDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtGetParticipantsForBatch) Is Nothing) Then
                Me.tabledtGetParticipantsForBatch.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "ds_uspGetParticipantsForBatch"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtGetParticipantsForBatch = New dtGetParticipantsForBatchDataTable()
        MyBase.Tables.Add(Me.tabledtGetParticipantsForBatch)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedtGetParticipantsForBatch() As Boolean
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
        Dim ds As ds_uspGetParticipantsForBatch = New ds_uspGetParticipantsForBatch()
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
    
    Public Delegate Sub dtGetParticipantsForBatchRowChangeEventHandler(ByVal sender As Object, ByVal e As dtGetParticipantsForBatchRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class dtGetParticipantsForBatchDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtGetParticipantsForBatchRow)
        
        Private columnStateWicId As Global.System.Data.DataColumn
        
        Private columnHouseHoldId As Global.System.Data.DataColumn
        
        Private columnLastName As Global.System.Data.DataColumn
        
        Private columnFirstName As Global.System.Data.DataColumn
        
        Private columnMiddleInitial As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnClinic As Global.System.Data.DataColumn
        
        Private columnDOB As Global.System.Data.DataColumn
        
        Private columnLastLdtu As Global.System.Data.DataColumn
        
        Private columnCategory As Global.System.Data.DataColumn
        
        Private columnCertEndDate As Global.System.Data.DataColumn
        
        Private columnMidCertDueDate As Global.System.Data.DataColumn
        
        Private columnIssuanceFrequency As Global.System.Data.DataColumn
        
        Private columnLastNutEdu As Global.System.Data.DataColumn
        
        Private columnLastAnthrop As Global.System.Data.DataColumn
        
        Private columnLastBloodWork As Global.System.Data.DataColumn
        
        Private columnReady As Global.System.Data.DataColumn
        
        Private columnIssues As Global.System.Data.DataColumn
        
        Private columnCertStartDate As Global.System.Data.DataColumn
        
        Private columnClinicId As Global.System.Data.DataColumn
        
        Private columnAgencyId As Global.System.Data.DataColumn
        
        Private columnCertTermReason As Global.System.Data.DataColumn
        
        Private columnIsTermed As Global.System.Data.DataColumn
        
        Private columnIssues2 As Global.System.Data.DataColumn
        
        Private columnIsBatch As Global.System.Data.DataColumn
        
        Private columnIsSelected As Global.System.Data.DataColumn
        
        Private columnCertificationId As Global.System.Data.DataColumn
        
        Private columnPFDTU1 As Global.System.Data.DataColumn
        
        Private columnFDTU1 As Global.System.Data.DataColumn
        
        Private columnLDTU1 As Global.System.Data.DataColumn
        
        Private columnFDTU2 As Global.System.Data.DataColumn
        
        Private columnLDTU2 As Global.System.Data.DataColumn
        
        Private columnFDTU3 As Global.System.Data.DataColumn
        
        Private columnLDTU3 As Global.System.Data.DataColumn
        
        Private columnFDTU4 As Global.System.Data.DataColumn
        
        Private columnLDTU4 As Global.System.Data.DataColumn
        
        Private columnSuggestedCuttoffDate As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtGetParticipantsForBatch"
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
        Public ReadOnly Property StateWicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWicId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseHoldIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseHoldId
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
        Public ReadOnly Property MiddleInitialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMiddleInitial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DOBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastLdtuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastLdtu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CertEndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCertEndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MidCertDueDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMidCertDueDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuanceFrequencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuanceFrequency
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastNutEduColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastNutEdu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastAnthropColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastAnthrop
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastBloodWorkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastBloodWork
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReadyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReady
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssues
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CertStartDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCertStartDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgencyIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CertTermReasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCertTermReason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsTermedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsTermed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Issues2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssues2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsBatchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsBatch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsSelectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsSelected
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CertificationIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCertificationId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PFDTU1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPFDTU1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTU1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTU1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTU2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTU2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTU3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTU3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTU4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTU4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SuggestedCuttoffDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuggestedCuttoffDate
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtGetParticipantsForBatchRow
            Get
                Return CType(Me.Rows(index),dtGetParticipantsForBatchRow)
            End Get
        End Property
        
        Public Event dtGetParticipantsForBatchRowChanging As dtGetParticipantsForBatchRowChangeEventHandler
        
        Public Event dtGetParticipantsForBatchRowChanged As dtGetParticipantsForBatchRowChangeEventHandler
        
        Public Event dtGetParticipantsForBatchRowDeleting As dtGetParticipantsForBatchRowChangeEventHandler
        
        Public Event dtGetParticipantsForBatchRowDeleted As dtGetParticipantsForBatchRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdddtGetParticipantsForBatchRow(ByVal row As dtGetParticipantsForBatchRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddtGetParticipantsForBatchRow( _
                    ByVal StateWicId As String,  _
                    ByVal HouseHoldId As String,  _
                    ByVal LastName As String,  _
                    ByVal FirstName As String,  _
                    ByVal MiddleInitial As String,  _
                    ByVal City As String,  _
                    ByVal Clinic As String,  _
                    ByVal DOB As String,  _
                    ByVal LastLdtu As String,  _
                    ByVal Category As String,  _
                    ByVal CertEndDate As String,  _
                    ByVal MidCertDueDate As String,  _
                    ByVal IssuanceFrequency As String,  _
                    ByVal LastNutEdu As String,  _
                    ByVal LastAnthrop As String,  _
                    ByVal LastBloodWork As String,  _
                    ByVal Ready As String,  _
                    ByVal Issues As String,  _
                    ByVal CertStartDate As String,  _
                    ByVal ClinicId As String,  _
                    ByVal AgencyId As String,  _
                    ByVal CertTermReason As String,  _
                    ByVal IsTermed As String,  _
                    ByVal Issues2 As String,  _
                    ByVal IsBatch As String,  _
                    ByVal IsSelected As Boolean,  _
                    ByVal CertificationId As Decimal,  _
                    ByVal PFDTU1 As String,  _
                    ByVal FDTU1 As String,  _
                    ByVal LDTU1 As String,  _
                    ByVal FDTU2 As String,  _
                    ByVal LDTU2 As String,  _
                    ByVal FDTU3 As String,  _
                    ByVal LDTU3 As String,  _
                    ByVal FDTU4 As String,  _
                    ByVal LDTU4 As String,  _
                    ByVal SuggestedCuttoffDate As String) As dtGetParticipantsForBatchRow
            Dim rowdtGetParticipantsForBatchRow As dtGetParticipantsForBatchRow = CType(Me.NewRow,dtGetParticipantsForBatchRow)
            Dim columnValuesArray() As Object = New Object() {StateWicId, HouseHoldId, LastName, FirstName, MiddleInitial, City, Clinic, DOB, LastLdtu, Category, CertEndDate, MidCertDueDate, IssuanceFrequency, LastNutEdu, LastAnthrop, LastBloodWork, Ready, Issues, CertStartDate, ClinicId, AgencyId, CertTermReason, IsTermed, Issues2, IsBatch, IsSelected, CertificationId, PFDTU1, FDTU1, LDTU1, FDTU2, LDTU2, FDTU3, LDTU3, FDTU4, LDTU4, SuggestedCuttoffDate}
            rowdtGetParticipantsForBatchRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtGetParticipantsForBatchRow)
            Return rowdtGetParticipantsForBatchRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByStateWicId(ByVal StateWicId As String) As dtGetParticipantsForBatchRow
            Return CType(Me.Rows.Find(New Object() {StateWicId}),dtGetParticipantsForBatchRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtGetParticipantsForBatchDataTable = CType(MyBase.Clone,dtGetParticipantsForBatchDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtGetParticipantsForBatchDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnStateWicId = MyBase.Columns("StateWicId")
            Me.columnHouseHoldId = MyBase.Columns("HouseHoldId")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnMiddleInitial = MyBase.Columns("MiddleInitial")
            Me.columnCity = MyBase.Columns("City")
            Me.columnClinic = MyBase.Columns("Clinic")
            Me.columnDOB = MyBase.Columns("DOB")
            Me.columnLastLdtu = MyBase.Columns("LastLdtu")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnCertEndDate = MyBase.Columns("CertEndDate")
            Me.columnMidCertDueDate = MyBase.Columns("MidCertDueDate")
            Me.columnIssuanceFrequency = MyBase.Columns("IssuanceFrequency")
            Me.columnLastNutEdu = MyBase.Columns("LastNutEdu")
            Me.columnLastAnthrop = MyBase.Columns("LastAnthrop")
            Me.columnLastBloodWork = MyBase.Columns("LastBloodWork")
            Me.columnReady = MyBase.Columns("Ready")
            Me.columnIssues = MyBase.Columns("Issues")
            Me.columnCertStartDate = MyBase.Columns("CertStartDate")
            Me.columnClinicId = MyBase.Columns("ClinicId")
            Me.columnAgencyId = MyBase.Columns("AgencyId")
            Me.columnCertTermReason = MyBase.Columns("CertTermReason")
            Me.columnIsTermed = MyBase.Columns("IsTermed")
            Me.columnIssues2 = MyBase.Columns("Issues2")
            Me.columnIsBatch = MyBase.Columns("IsBatch")
            Me.columnIsSelected = MyBase.Columns("IsSelected")
            Me.columnCertificationId = MyBase.Columns("CertificationId")
            Me.columnPFDTU1 = MyBase.Columns("PFDTU1")
            Me.columnFDTU1 = MyBase.Columns("FDTU1")
            Me.columnLDTU1 = MyBase.Columns("LDTU1")
            Me.columnFDTU2 = MyBase.Columns("FDTU2")
            Me.columnLDTU2 = MyBase.Columns("LDTU2")
            Me.columnFDTU3 = MyBase.Columns("FDTU3")
            Me.columnLDTU3 = MyBase.Columns("LDTU3")
            Me.columnFDTU4 = MyBase.Columns("FDTU4")
            Me.columnLDTU4 = MyBase.Columns("LDTU4")
            Me.columnSuggestedCuttoffDate = MyBase.Columns("SuggestedCuttoffDate")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnStateWicId = New Global.System.Data.DataColumn("StateWicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWicId)
            Me.columnHouseHoldId = New Global.System.Data.DataColumn("HouseHoldId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseHoldId)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnMiddleInitial = New Global.System.Data.DataColumn("MiddleInitial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMiddleInitial)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnClinic = New Global.System.Data.DataColumn("Clinic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinic)
            Me.columnDOB = New Global.System.Data.DataColumn("DOB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOB)
            Me.columnLastLdtu = New Global.System.Data.DataColumn("LastLdtu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastLdtu)
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnCertEndDate = New Global.System.Data.DataColumn("CertEndDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCertEndDate)
            Me.columnMidCertDueDate = New Global.System.Data.DataColumn("MidCertDueDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMidCertDueDate)
            Me.columnIssuanceFrequency = New Global.System.Data.DataColumn("IssuanceFrequency", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuanceFrequency)
            Me.columnLastNutEdu = New Global.System.Data.DataColumn("LastNutEdu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastNutEdu)
            Me.columnLastAnthrop = New Global.System.Data.DataColumn("LastAnthrop", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastAnthrop)
            Me.columnLastBloodWork = New Global.System.Data.DataColumn("LastBloodWork", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastBloodWork)
            Me.columnReady = New Global.System.Data.DataColumn("Ready", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReady)
            Me.columnIssues = New Global.System.Data.DataColumn("Issues", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssues)
            Me.columnCertStartDate = New Global.System.Data.DataColumn("CertStartDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCertStartDate)
            Me.columnClinicId = New Global.System.Data.DataColumn("ClinicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicId)
            Me.columnAgencyId = New Global.System.Data.DataColumn("AgencyId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyId)
            Me.columnCertTermReason = New Global.System.Data.DataColumn("CertTermReason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCertTermReason)
            Me.columnIsTermed = New Global.System.Data.DataColumn("IsTermed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsTermed)
            Me.columnIssues2 = New Global.System.Data.DataColumn("Issues2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssues2)
            Me.columnIsBatch = New Global.System.Data.DataColumn("IsBatch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsBatch)
            Me.columnIsSelected = New Global.System.Data.DataColumn("IsSelected", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsSelected)
            Me.columnCertificationId = New Global.System.Data.DataColumn("CertificationId", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCertificationId)
            Me.columnPFDTU1 = New Global.System.Data.DataColumn("PFDTU1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPFDTU1)
            Me.columnFDTU1 = New Global.System.Data.DataColumn("FDTU1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU1)
            Me.columnLDTU1 = New Global.System.Data.DataColumn("LDTU1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU1)
            Me.columnFDTU2 = New Global.System.Data.DataColumn("FDTU2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU2)
            Me.columnLDTU2 = New Global.System.Data.DataColumn("LDTU2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU2)
            Me.columnFDTU3 = New Global.System.Data.DataColumn("FDTU3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU3)
            Me.columnLDTU3 = New Global.System.Data.DataColumn("LDTU3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU3)
            Me.columnFDTU4 = New Global.System.Data.DataColumn("FDTU4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU4)
            Me.columnLDTU4 = New Global.System.Data.DataColumn("LDTU4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU4)
            Me.columnSuggestedCuttoffDate = New Global.System.Data.DataColumn("SuggestedCuttoffDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuggestedCuttoffDate)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnStateWicId}, true))
            Me.columnStateWicId.AllowDBNull = false
            Me.columnStateWicId.Unique = true
            Me.columnStateWicId.MaxLength = 8
            Me.columnHouseHoldId.AllowDBNull = false
            Me.columnHouseHoldId.MaxLength = 8
            Me.columnLastName.MaxLength = 25
            Me.columnFirstName.MaxLength = 20
            Me.columnMiddleInitial.MaxLength = 1
            Me.columnCity.MaxLength = 30
            Me.columnClinic.MaxLength = 200
            Me.columnCategory.MaxLength = 1
            Me.columnIssuanceFrequency.MaxLength = 1
            Me.columnReady.MaxLength = 5
            Me.columnIssues.MaxLength = 32000
            Me.columnIsSelected.DefaultValue = false
            Me.Locale = New Global.System.Globalization.CultureInfo("en-ZW")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewdtGetParticipantsForBatchRow() As dtGetParticipantsForBatchRow
            Return CType(Me.NewRow,dtGetParticipantsForBatchRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtGetParticipantsForBatchRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtGetParticipantsForBatchRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtGetParticipantsForBatchRowChangedEvent) Is Nothing) Then
                RaiseEvent dtGetParticipantsForBatchRowChanged(Me, New dtGetParticipantsForBatchRowChangeEvent(CType(e.Row,dtGetParticipantsForBatchRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtGetParticipantsForBatchRowChangingEvent) Is Nothing) Then
                RaiseEvent dtGetParticipantsForBatchRowChanging(Me, New dtGetParticipantsForBatchRowChangeEvent(CType(e.Row,dtGetParticipantsForBatchRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtGetParticipantsForBatchRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtGetParticipantsForBatchRowDeleted(Me, New dtGetParticipantsForBatchRowChangeEvent(CType(e.Row,dtGetParticipantsForBatchRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtGetParticipantsForBatchRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtGetParticipantsForBatchRowDeleting(Me, New dtGetParticipantsForBatchRowChangeEvent(CType(e.Row,dtGetParticipantsForBatchRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovedtGetParticipantsForBatchRow(ByVal row As dtGetParticipantsForBatchRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ds_uspGetParticipantsForBatch = New ds_uspGetParticipantsForBatch()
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
            attribute2.FixedValue = "dtGetParticipantsForBatchDataTable"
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
    Partial Public Class dtGetParticipantsForBatchRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtGetParticipantsForBatch As dtGetParticipantsForBatchDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtGetParticipantsForBatch = CType(Me.Table,dtGetParticipantsForBatchDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWicId() As String
            Get
                Return CType(Me(Me.tabledtGetParticipantsForBatch.StateWicIdColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.StateWicIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseHoldId() As String
            Get
                Return CType(Me(Me.tabledtGetParticipantsForBatch.HouseHoldIdColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.HouseHoldIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastName() As String
            Get
                If Me.IsLastNameNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.LastNameColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.LastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstName() As String
            Get
                If Me.IsFirstNameNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.FirstNameColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.FirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MiddleInitial() As String
            Get
                If Me.IsMiddleInitialNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.MiddleInitialColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.MiddleInitialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property City() As String
            Get
                If Me.IsCityNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.CityColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Clinic() As String
            Get
                If Me.IsClinicNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.ClinicColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.ClinicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DOB() As String
            Get
                If Me.IsDOBNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.DOBColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.DOBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastLdtu() As String
            Get
                If Me.IsLastLdtuNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.LastLdtuColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.LastLdtuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category() As String
            Get
                If Me.IsCategoryNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.CategoryColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.CategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CertEndDate() As String
            Get
                If Me.IsCertEndDateNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.CertEndDateColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.CertEndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MidCertDueDate() As String
            Get
                If Me.IsMidCertDueDateNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.MidCertDueDateColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.MidCertDueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssuanceFrequency() As String
            Get
                If Me.IsIssuanceFrequencyNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.IssuanceFrequencyColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.IssuanceFrequencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastNutEdu() As String
            Get
                If Me.IsLastNutEduNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.LastNutEduColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.LastNutEduColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastAnthrop() As String
            Get
                If Me.IsLastAnthropNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.LastAnthropColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.LastAnthropColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastBloodWork() As String
            Get
                If Me.IsLastBloodWorkNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.LastBloodWorkColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.LastBloodWorkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ready() As String
            Get
                If Me.IsReadyNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.ReadyColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.ReadyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Issues() As String
            Get
                If Me.IsIssuesNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.IssuesColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.IssuesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CertStartDate() As String
            Get
                If Me.IsCertStartDateNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.CertStartDateColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.CertStartDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicId() As String
            Get
                If Me.IsClinicIdNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.ClinicIdColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.ClinicIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyId() As String
            Get
                If Me.IsAgencyIdNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.AgencyIdColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.AgencyIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CertTermReason() As String
            Get
                If Me.IsCertTermReasonNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.CertTermReasonColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.CertTermReasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsTermed() As String
            Get
                If Me.IsIsTermedNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.IsTermedColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.IsTermedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Issues2() As String
            Get
                If Me.IsIssues2Null = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.Issues2Column),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.Issues2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsBatch() As String
            Get
                If Me.IsIsBatchNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.IsBatchColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.IsBatchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsSelected() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtGetParticipantsForBatch.IsSelectedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsSelected' in table 'dtGetParticipantsForBatch' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.IsSelectedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CertificationId() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledtGetParticipantsForBatch.CertificationIdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CertificationId' in table 'dtGetParticipantsForBatch' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.CertificationIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PFDTU1() As String
            Get
                If Me.IsPFDTU1Null = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.PFDTU1Column),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.PFDTU1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU1() As String
            Get
                If Me.IsFDTU1Null = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.FDTU1Column),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.FDTU1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU1() As String
            Get
                If Me.IsLDTU1Null = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.LDTU1Column),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.LDTU1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU2() As String
            Get
                If Me.IsFDTU2Null = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.FDTU2Column),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.FDTU2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU2() As String
            Get
                If Me.IsLDTU2Null = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.LDTU2Column),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.LDTU2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU3() As String
            Get
                If Me.IsFDTU3Null = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.FDTU3Column),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.FDTU3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU3() As String
            Get
                If Me.IsLDTU3Null = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.LDTU3Column),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.LDTU3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU4() As String
            Get
                If Me.IsFDTU4Null = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.FDTU4Column),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.FDTU4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU4() As String
            Get
                If Me.IsLDTU4Null = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.LDTU4Column),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.LDTU4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SuggestedCuttoffDate() As String
            Get
                If Me.IsSuggestedCuttoffDateNull = true Then Return String.Empty
                Return CType(Me(Me.tabledtGetParticipantsForBatch.SuggestedCuttoffDateColumn),String)
            End Get
            Set
                Me(Me.tabledtGetParticipantsForBatch.SuggestedCuttoffDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.LastNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastNameNull()
            Me(Me.tabledtGetParticipantsForBatch.LastNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.FirstNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirstNameNull()
            Me(Me.tabledtGetParticipantsForBatch.FirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMiddleInitialNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.MiddleInitialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMiddleInitialNull()
            Me(Me.tabledtGetParticipantsForBatch.MiddleInitialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.CityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCityNull()
            Me(Me.tabledtGetParticipantsForBatch.CityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.ClinicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicNull()
            Me(Me.tabledtGetParticipantsForBatch.ClinicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDOBNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.DOBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDOBNull()
            Me(Me.tabledtGetParticipantsForBatch.DOBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastLdtuNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.LastLdtuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastLdtuNull()
            Me(Me.tabledtGetParticipantsForBatch.LastLdtuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.CategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryNull()
            Me(Me.tabledtGetParticipantsForBatch.CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCertEndDateNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.CertEndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCertEndDateNull()
            Me(Me.tabledtGetParticipantsForBatch.CertEndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMidCertDueDateNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.MidCertDueDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMidCertDueDateNull()
            Me(Me.tabledtGetParticipantsForBatch.MidCertDueDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuanceFrequencyNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.IssuanceFrequencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuanceFrequencyNull()
            Me(Me.tabledtGetParticipantsForBatch.IssuanceFrequencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastNutEduNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.LastNutEduColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastNutEduNull()
            Me(Me.tabledtGetParticipantsForBatch.LastNutEduColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastAnthropNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.LastAnthropColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastAnthropNull()
            Me(Me.tabledtGetParticipantsForBatch.LastAnthropColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastBloodWorkNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.LastBloodWorkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastBloodWorkNull()
            Me(Me.tabledtGetParticipantsForBatch.LastBloodWorkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReadyNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.ReadyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReadyNull()
            Me(Me.tabledtGetParticipantsForBatch.ReadyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuesNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.IssuesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuesNull()
            Me(Me.tabledtGetParticipantsForBatch.IssuesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCertStartDateNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.CertStartDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCertStartDateNull()
            Me(Me.tabledtGetParticipantsForBatch.CertStartDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicIdNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.ClinicIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicIdNull()
            Me(Me.tabledtGetParticipantsForBatch.ClinicIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIdNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.AgencyIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIdNull()
            Me(Me.tabledtGetParticipantsForBatch.AgencyIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCertTermReasonNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.CertTermReasonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCertTermReasonNull()
            Me(Me.tabledtGetParticipantsForBatch.CertTermReasonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsTermedNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.IsTermedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsTermedNull()
            Me(Me.tabledtGetParticipantsForBatch.IsTermedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssues2Null() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.Issues2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssues2Null()
            Me(Me.tabledtGetParticipantsForBatch.Issues2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsBatchNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.IsBatchColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsBatchNull()
            Me(Me.tabledtGetParticipantsForBatch.IsBatchColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsSelectedNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.IsSelectedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsSelectedNull()
            Me(Me.tabledtGetParticipantsForBatch.IsSelectedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCertificationIdNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.CertificationIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCertificationIdNull()
            Me(Me.tabledtGetParticipantsForBatch.CertificationIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPFDTU1Null() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.PFDTU1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPFDTU1Null()
            Me(Me.tabledtGetParticipantsForBatch.PFDTU1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTU1Null() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.FDTU1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTU1Null()
            Me(Me.tabledtGetParticipantsForBatch.FDTU1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTU1Null() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.LDTU1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTU1Null()
            Me(Me.tabledtGetParticipantsForBatch.LDTU1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTU2Null() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.FDTU2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTU2Null()
            Me(Me.tabledtGetParticipantsForBatch.FDTU2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTU2Null() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.LDTU2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTU2Null()
            Me(Me.tabledtGetParticipantsForBatch.LDTU2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTU3Null() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.FDTU3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTU3Null()
            Me(Me.tabledtGetParticipantsForBatch.FDTU3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTU3Null() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.LDTU3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTU3Null()
            Me(Me.tabledtGetParticipantsForBatch.LDTU3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTU4Null() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.FDTU4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTU4Null()
            Me(Me.tabledtGetParticipantsForBatch.FDTU4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTU4Null() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.LDTU4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTU4Null()
            Me(Me.tabledtGetParticipantsForBatch.LDTU4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSuggestedCuttoffDateNull() As Boolean
            Return Me.IsNull(Me.tabledtGetParticipantsForBatch.SuggestedCuttoffDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSuggestedCuttoffDateNull()
            Me(Me.tabledtGetParticipantsForBatch.SuggestedCuttoffDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtGetParticipantsForBatchRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtGetParticipantsForBatchRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As dtGetParticipantsForBatchRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As dtGetParticipantsForBatchRow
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
