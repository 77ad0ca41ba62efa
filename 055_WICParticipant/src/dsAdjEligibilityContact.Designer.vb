Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsAdjEligibilityContact"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsAdjEligibilityContact
    Inherits Global.System.Data.DataSet
    
    Private tableINCOMECONTACTADJUNCTIVEITEM As INCOMECONTACTADJUNCTIVEITEMDataTable
    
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
            If (Not (ds.Tables("INCOMECONTACTADJUNCTIVEITEM")) Is Nothing) Then
                MyBase.Tables.Add(New INCOMECONTACTADJUNCTIVEITEMDataTable(ds.Tables("INCOMECONTACTADJUNCTIVEITEM")))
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
    Public ReadOnly Property INCOMECONTACTADJUNCTIVEITEM() As INCOMECONTACTADJUNCTIVEITEMDataTable
        Get
            Return Me.tableINCOMECONTACTADJUNCTIVEITEM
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
        Dim cln As dsAdjEligibilityContact = CType(MyBase.Clone,dsAdjEligibilityContact)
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
            If (Not (ds.Tables("INCOMECONTACTADJUNCTIVEITEM")) Is Nothing) Then
                MyBase.Tables.Add(New INCOMECONTACTADJUNCTIVEITEMDataTable(ds.Tables("INCOMECONTACTADJUNCTIVEITEM")))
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
        Me.tableINCOMECONTACTADJUNCTIVEITEM = CType(MyBase.Tables("INCOMECONTACTADJUNCTIVEITEM"),INCOMECONTACTADJUNCTIVEITEMDataTable)
        If (initTable = true) Then
            If (Not (Me.tableINCOMECONTACTADJUNCTIVEITEM) Is Nothing) Then
                Me.tableINCOMECONTACTADJUNCTIVEITEM.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsAdjEligibilityContact"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsAdjEligibilityContact.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableINCOMECONTACTADJUNCTIVEITEM = New INCOMECONTACTADJUNCTIVEITEMDataTable()
        MyBase.Tables.Add(Me.tableINCOMECONTACTADJUNCTIVEITEM)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeINCOMECONTACTADJUNCTIVEITEM() As Boolean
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
        Dim ds As dsAdjEligibilityContact = New dsAdjEligibilityContact()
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
    
    Public Shared Function GetIncomeContactAdjunctiveItem(ByVal R As INCOMECONTACTADJUNCTIVEITEMRow) As IncomeContactAdjunctiveItem
        Dim I As IncomeContactAdjunctiveItem = New IncomeContactAdjunctiveItem()
        
        I.StateWicId = R.STATEWICID
        I.ScreenDate = R.SCREENDATE
        I.AdjunctiveId = R.ADJUNCTIVEID
        If Not R.IsPROOFCODENull() Then I.ProofCode = R.PROOFCODE
        If Not R.IsINDIVIDUALONLYNull() Then I.IndividualOnly = (R.INDIVIDUALONLY = "Y")
        I.CreateUserId = R.CREATEUSERID
        I.CreateDate = R.CREATEDTTM
        If Not R.IsMODIFYUSERIDNull() Then I.ModifyUserId = R.MODIFYUSERID
        If Not R.IsMODIFYDTTMNull() Then I.ModifyDate = R.MODIFYDTTM
        
        Return I
        
    End Function
    
    Public Delegate Sub INCOMECONTACTADJUNCTIVEITEMRowChangeEventHandler(ByVal sender As Object, ByVal e As INCOMECONTACTADJUNCTIVEITEMRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class INCOMECONTACTADJUNCTIVEITEMDataTable
        Inherits Global.System.Data.TypedTableBase(Of INCOMECONTACTADJUNCTIVEITEMRow)
        
        Private columnSTATEWICID As Global.System.Data.DataColumn
        
        Private columnSCREENDATE As Global.System.Data.DataColumn
        
        Private columnADJUNCTIVEID As Global.System.Data.DataColumn
        
        Private columnPROOFCODE As Global.System.Data.DataColumn
        
        Private columnINDIVIDUALONLY As Global.System.Data.DataColumn
        
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnCREATEDTTM As Global.System.Data.DataColumn
        
        Private columnMODIFYUSERID As Global.System.Data.DataColumn
        
        Private columnMODIFYDTTM As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "INCOMECONTACTADJUNCTIVEITEM"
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
        Public ReadOnly Property STATEWICIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATEWICID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SCREENDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCREENDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ADJUNCTIVEIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnADJUNCTIVEID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PROOFCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROOFCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property INDIVIDUALONLYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINDIVIDUALONLY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CREATEUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREATEUSERID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CREATEDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREATEDTTM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MODIFYUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODIFYUSERID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MODIFYDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODIFYDTTM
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As INCOMECONTACTADJUNCTIVEITEMRow
            Get
                Return CType(Me.Rows(index),INCOMECONTACTADJUNCTIVEITEMRow)
            End Get
        End Property
        
        Public Event INCOMECONTACTADJUNCTIVEITEMRowChanging As INCOMECONTACTADJUNCTIVEITEMRowChangeEventHandler
        
        Public Event INCOMECONTACTADJUNCTIVEITEMRowChanged As INCOMECONTACTADJUNCTIVEITEMRowChangeEventHandler
        
        Public Event INCOMECONTACTADJUNCTIVEITEMRowDeleting As INCOMECONTACTADJUNCTIVEITEMRowChangeEventHandler
        
        Public Event INCOMECONTACTADJUNCTIVEITEMRowDeleted As INCOMECONTACTADJUNCTIVEITEMRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddINCOMECONTACTADJUNCTIVEITEMRow(ByVal row As INCOMECONTACTADJUNCTIVEITEMRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddINCOMECONTACTADJUNCTIVEITEMRow(ByVal STATEWICID As String, ByVal SCREENDATE As Date, ByVal ADJUNCTIVEID As Integer, ByVal PROOFCODE As String, ByVal INDIVIDUALONLY As String, ByVal CREATEUSERID As String, ByVal CREATEDTTM As Date, ByVal MODIFYUSERID As String, ByVal MODIFYDTTM As Date) As INCOMECONTACTADJUNCTIVEITEMRow
            Dim rowINCOMECONTACTADJUNCTIVEITEMRow As INCOMECONTACTADJUNCTIVEITEMRow = CType(Me.NewRow,INCOMECONTACTADJUNCTIVEITEMRow)
            Dim columnValuesArray() As Object = New Object() {STATEWICID, SCREENDATE, ADJUNCTIVEID, PROOFCODE, INDIVIDUALONLY, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM}
            rowINCOMECONTACTADJUNCTIVEITEMRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowINCOMECONTACTADJUNCTIVEITEMRow)
            Return rowINCOMECONTACTADJUNCTIVEITEMRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBySTATEWICIDSCREENDATEADJUNCTIVEID(ByVal STATEWICID As String, ByVal SCREENDATE As Date, ByVal ADJUNCTIVEID As Integer) As INCOMECONTACTADJUNCTIVEITEMRow
            Return CType(Me.Rows.Find(New Object() {STATEWICID, SCREENDATE, ADJUNCTIVEID}),INCOMECONTACTADJUNCTIVEITEMRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As INCOMECONTACTADJUNCTIVEITEMDataTable = CType(MyBase.Clone,INCOMECONTACTADJUNCTIVEITEMDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New INCOMECONTACTADJUNCTIVEITEMDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSTATEWICID = MyBase.Columns("STATEWICID")
            Me.columnSCREENDATE = MyBase.Columns("SCREENDATE")
            Me.columnADJUNCTIVEID = MyBase.Columns("ADJUNCTIVEID")
            Me.columnPROOFCODE = MyBase.Columns("PROOFCODE")
            Me.columnINDIVIDUALONLY = MyBase.Columns("INDIVIDUALONLY")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSTATEWICID = New Global.System.Data.DataColumn("STATEWICID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATEWICID)
            Me.columnSCREENDATE = New Global.System.Data.DataColumn("SCREENDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCREENDATE)
            Me.columnADJUNCTIVEID = New Global.System.Data.DataColumn("ADJUNCTIVEID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADJUNCTIVEID)
            Me.columnPROOFCODE = New Global.System.Data.DataColumn("PROOFCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPROOFCODE)
            Me.columnINDIVIDUALONLY = New Global.System.Data.DataColumn("INDIVIDUALONLY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINDIVIDUALONLY)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSTATEWICID, Me.columnSCREENDATE, Me.columnADJUNCTIVEID}, true))
            Me.columnSTATEWICID.AllowDBNull = false
            Me.columnSTATEWICID.MaxLength = 8
            Me.columnSCREENDATE.AllowDBNull = false
            Me.columnADJUNCTIVEID.AllowDBNull = false
            Me.columnPROOFCODE.MaxLength = 2
            Me.columnINDIVIDUALONLY.MaxLength = 1
            Me.columnCREATEUSERID.MaxLength = 20
            Me.columnMODIFYUSERID.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewINCOMECONTACTADJUNCTIVEITEMRow() As INCOMECONTACTADJUNCTIVEITEMRow
            Return CType(Me.NewRow,INCOMECONTACTADJUNCTIVEITEMRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New INCOMECONTACTADJUNCTIVEITEMRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(INCOMECONTACTADJUNCTIVEITEMRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.INCOMECONTACTADJUNCTIVEITEMRowChangedEvent) Is Nothing) Then
                RaiseEvent INCOMECONTACTADJUNCTIVEITEMRowChanged(Me, New INCOMECONTACTADJUNCTIVEITEMRowChangeEvent(CType(e.Row,INCOMECONTACTADJUNCTIVEITEMRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.INCOMECONTACTADJUNCTIVEITEMRowChangingEvent) Is Nothing) Then
                RaiseEvent INCOMECONTACTADJUNCTIVEITEMRowChanging(Me, New INCOMECONTACTADJUNCTIVEITEMRowChangeEvent(CType(e.Row,INCOMECONTACTADJUNCTIVEITEMRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.INCOMECONTACTADJUNCTIVEITEMRowDeletedEvent) Is Nothing) Then
                RaiseEvent INCOMECONTACTADJUNCTIVEITEMRowDeleted(Me, New INCOMECONTACTADJUNCTIVEITEMRowChangeEvent(CType(e.Row,INCOMECONTACTADJUNCTIVEITEMRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.INCOMECONTACTADJUNCTIVEITEMRowDeletingEvent) Is Nothing) Then
                RaiseEvent INCOMECONTACTADJUNCTIVEITEMRowDeleting(Me, New INCOMECONTACTADJUNCTIVEITEMRowChangeEvent(CType(e.Row,INCOMECONTACTADJUNCTIVEITEMRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveINCOMECONTACTADJUNCTIVEITEMRow(ByVal row As INCOMECONTACTADJUNCTIVEITEMRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsAdjEligibilityContact = New dsAdjEligibilityContact()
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
            attribute2.FixedValue = "INCOMECONTACTADJUNCTIVEITEMDataTable"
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
    Partial Public Class INCOMECONTACTADJUNCTIVEITEMRow
        Inherits Global.System.Data.DataRow
        
        Private tableINCOMECONTACTADJUNCTIVEITEM As INCOMECONTACTADJUNCTIVEITEMDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableINCOMECONTACTADJUNCTIVEITEM = CType(Me.Table,INCOMECONTACTADJUNCTIVEITEMDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATEWICID() As String
            Get
                Return CType(Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.STATEWICIDColumn),String)
            End Get
            Set
                Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.STATEWICIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SCREENDATE() As Date
            Get
                Return CType(Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.SCREENDATEColumn),Date)
            End Get
            Set
                Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.SCREENDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ADJUNCTIVEID() As Integer
            Get
                Return CType(Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.ADJUNCTIVEIDColumn),Integer)
            End Get
            Set
                Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.ADJUNCTIVEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PROOFCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.PROOFCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PROOFCODE' in table 'INCOMECONTACTADJUNCTIVEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.PROOFCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INDIVIDUALONLY() As String
            Get
                Try 
                    Return CType(Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.INDIVIDUALONLYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'INDIVIDUALONLY' in table 'INCOMECONTACTADJUNCTIVEITEM' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.INDIVIDUALONLYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'INCOMECONTACTADJUNCTIVEITEM' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.CREATEDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'INCOMECONTACTADJUNCTIVEITEM' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.CREATEDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.MODIFYUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'INCOMECONTACTADJUNCTIVEITEM' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.MODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.MODIFYDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'INCOMECONTACTADJUNCTIVEITEM' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPROOFCODENull() As Boolean
            Return Me.IsNull(Me.tableINCOMECONTACTADJUNCTIVEITEM.PROOFCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPROOFCODENull()
            Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.PROOFCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINDIVIDUALONLYNull() As Boolean
            Return Me.IsNull(Me.tableINCOMECONTACTADJUNCTIVEITEM.INDIVIDUALONLYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINDIVIDUALONLYNull()
            Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.INDIVIDUALONLYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableINCOMECONTACTADJUNCTIVEITEM.CREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tableINCOMECONTACTADJUNCTIVEITEM.CREATEDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.CREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableINCOMECONTACTADJUNCTIVEITEM.MODIFYUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.MODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tableINCOMECONTACTADJUNCTIVEITEM.MODIFYDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tableINCOMECONTACTADJUNCTIVEITEM.MODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class INCOMECONTACTADJUNCTIVEITEMRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As INCOMECONTACTADJUNCTIVEITEMRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As INCOMECONTACTADJUNCTIVEITEMRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As INCOMECONTACTADJUNCTIVEITEMRow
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
