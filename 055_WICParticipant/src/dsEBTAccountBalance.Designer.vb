'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEBTAccountBalance"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsEBTAccountBalance
    Inherits Global.System.Data.DataSet
    
    Private tableParameters As ParametersDataTable
    
    Private tableCurrentRemainingBenefits As CurrentRemainingBenefitsDataTable
    
    Private tableCurrentIssuance As CurrentIssuanceDataTable
    
    Private tableFutureRemainingBenefits As FutureRemainingBenefitsDataTable
    
    Private tableFutureIssuance As FutureIssuanceDataTable
    
    Private tableFIID_Items As FIID_ItemsDataTable
    
    Private tableCurrentVoid As CurrentVoidDataTable
    
    Private tableFutureVoid As FutureVoidDataTable
    
    Private tableCurrentRemainingBenefits_DirectShip As CurrentRemainingBenefits_DirectShipDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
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
            If (Not (ds.Tables("Parameters")) Is Nothing) Then
                MyBase.Tables.Add(New ParametersDataTable(ds.Tables("Parameters")))
            End If
            If (Not (ds.Tables("CurrentRemainingBenefits")) Is Nothing) Then
                MyBase.Tables.Add(New CurrentRemainingBenefitsDataTable(ds.Tables("CurrentRemainingBenefits")))
            End If
            If (Not (ds.Tables("CurrentIssuance")) Is Nothing) Then
                MyBase.Tables.Add(New CurrentIssuanceDataTable(ds.Tables("CurrentIssuance")))
            End If
            If (Not (ds.Tables("FutureRemainingBenefits")) Is Nothing) Then
                MyBase.Tables.Add(New FutureRemainingBenefitsDataTable(ds.Tables("FutureRemainingBenefits")))
            End If
            If (Not (ds.Tables("FutureIssuance")) Is Nothing) Then
                MyBase.Tables.Add(New FutureIssuanceDataTable(ds.Tables("FutureIssuance")))
            End If
            If (Not (ds.Tables("FIID_Items")) Is Nothing) Then
                MyBase.Tables.Add(New FIID_ItemsDataTable(ds.Tables("FIID_Items")))
            End If
            If (Not (ds.Tables("CurrentVoid")) Is Nothing) Then
                MyBase.Tables.Add(New CurrentVoidDataTable(ds.Tables("CurrentVoid")))
            End If
            If (Not (ds.Tables("FutureVoid")) Is Nothing) Then
                MyBase.Tables.Add(New FutureVoidDataTable(ds.Tables("FutureVoid")))
            End If
            If (Not (ds.Tables("CurrentRemainingBenefits_DirectShip")) Is Nothing) Then
                MyBase.Tables.Add(New CurrentRemainingBenefits_DirectShipDataTable(ds.Tables("CurrentRemainingBenefits_DirectShip")))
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
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Parameters() As ParametersDataTable
        Get
            Return Me.tableParameters
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CurrentRemainingBenefits() As CurrentRemainingBenefitsDataTable
        Get
            Return Me.tableCurrentRemainingBenefits
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CurrentIssuance() As CurrentIssuanceDataTable
        Get
            Return Me.tableCurrentIssuance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FutureRemainingBenefits() As FutureRemainingBenefitsDataTable
        Get
            Return Me.tableFutureRemainingBenefits
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FutureIssuance() As FutureIssuanceDataTable
        Get
            Return Me.tableFutureIssuance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FIID_Items() As FIID_ItemsDataTable
        Get
            Return Me.tableFIID_Items
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CurrentVoid() As CurrentVoidDataTable
        Get
            Return Me.tableCurrentVoid
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FutureVoid() As FutureVoidDataTable
        Get
            Return Me.tableFutureVoid
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CurrentRemainingBenefits_DirectShip() As CurrentRemainingBenefits_DirectShipDataTable
        Get
            Return Me.tableCurrentRemainingBenefits_DirectShip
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
        Dim cln As dsEBTAccountBalance = CType(MyBase.Clone,dsEBTAccountBalance)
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
            If (Not (ds.Tables("Parameters")) Is Nothing) Then
                MyBase.Tables.Add(New ParametersDataTable(ds.Tables("Parameters")))
            End If
            If (Not (ds.Tables("CurrentRemainingBenefits")) Is Nothing) Then
                MyBase.Tables.Add(New CurrentRemainingBenefitsDataTable(ds.Tables("CurrentRemainingBenefits")))
            End If
            If (Not (ds.Tables("CurrentIssuance")) Is Nothing) Then
                MyBase.Tables.Add(New CurrentIssuanceDataTable(ds.Tables("CurrentIssuance")))
            End If
            If (Not (ds.Tables("FutureRemainingBenefits")) Is Nothing) Then
                MyBase.Tables.Add(New FutureRemainingBenefitsDataTable(ds.Tables("FutureRemainingBenefits")))
            End If
            If (Not (ds.Tables("FutureIssuance")) Is Nothing) Then
                MyBase.Tables.Add(New FutureIssuanceDataTable(ds.Tables("FutureIssuance")))
            End If
            If (Not (ds.Tables("FIID_Items")) Is Nothing) Then
                MyBase.Tables.Add(New FIID_ItemsDataTable(ds.Tables("FIID_Items")))
            End If
            If (Not (ds.Tables("CurrentVoid")) Is Nothing) Then
                MyBase.Tables.Add(New CurrentVoidDataTable(ds.Tables("CurrentVoid")))
            End If
            If (Not (ds.Tables("FutureVoid")) Is Nothing) Then
                MyBase.Tables.Add(New FutureVoidDataTable(ds.Tables("FutureVoid")))
            End If
            If (Not (ds.Tables("CurrentRemainingBenefits_DirectShip")) Is Nothing) Then
                MyBase.Tables.Add(New CurrentRemainingBenefits_DirectShipDataTable(ds.Tables("CurrentRemainingBenefits_DirectShip")))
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
        Me.tableParameters = CType(MyBase.Tables("Parameters"),ParametersDataTable)
        If (initTable = true) Then
            If (Not (Me.tableParameters) Is Nothing) Then
                Me.tableParameters.InitVars
            End If
        End If
        Me.tableCurrentRemainingBenefits = CType(MyBase.Tables("CurrentRemainingBenefits"),CurrentRemainingBenefitsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCurrentRemainingBenefits) Is Nothing) Then
                Me.tableCurrentRemainingBenefits.InitVars
            End If
        End If
        Me.tableCurrentIssuance = CType(MyBase.Tables("CurrentIssuance"),CurrentIssuanceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCurrentIssuance) Is Nothing) Then
                Me.tableCurrentIssuance.InitVars
            End If
        End If
        Me.tableFutureRemainingBenefits = CType(MyBase.Tables("FutureRemainingBenefits"),FutureRemainingBenefitsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFutureRemainingBenefits) Is Nothing) Then
                Me.tableFutureRemainingBenefits.InitVars
            End If
        End If
        Me.tableFutureIssuance = CType(MyBase.Tables("FutureIssuance"),FutureIssuanceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFutureIssuance) Is Nothing) Then
                Me.tableFutureIssuance.InitVars
            End If
        End If
        Me.tableFIID_Items = CType(MyBase.Tables("FIID_Items"),FIID_ItemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFIID_Items) Is Nothing) Then
                Me.tableFIID_Items.InitVars
            End If
        End If
        Me.tableCurrentVoid = CType(MyBase.Tables("CurrentVoid"),CurrentVoidDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCurrentVoid) Is Nothing) Then
                Me.tableCurrentVoid.InitVars
            End If
        End If
        Me.tableFutureVoid = CType(MyBase.Tables("FutureVoid"),FutureVoidDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFutureVoid) Is Nothing) Then
                Me.tableFutureVoid.InitVars
            End If
        End If
        Me.tableCurrentRemainingBenefits_DirectShip = CType(MyBase.Tables("CurrentRemainingBenefits_DirectShip"),CurrentRemainingBenefits_DirectShipDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCurrentRemainingBenefits_DirectShip) Is Nothing) Then
                Me.tableCurrentRemainingBenefits_DirectShip.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsEBTAccountBalance"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsEBTAccountBalance.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableParameters = New ParametersDataTable()
        MyBase.Tables.Add(Me.tableParameters)
        Me.tableCurrentRemainingBenefits = New CurrentRemainingBenefitsDataTable()
        MyBase.Tables.Add(Me.tableCurrentRemainingBenefits)
        Me.tableCurrentIssuance = New CurrentIssuanceDataTable()
        MyBase.Tables.Add(Me.tableCurrentIssuance)
        Me.tableFutureRemainingBenefits = New FutureRemainingBenefitsDataTable()
        MyBase.Tables.Add(Me.tableFutureRemainingBenefits)
        Me.tableFutureIssuance = New FutureIssuanceDataTable()
        MyBase.Tables.Add(Me.tableFutureIssuance)
        Me.tableFIID_Items = New FIID_ItemsDataTable()
        MyBase.Tables.Add(Me.tableFIID_Items)
        Me.tableCurrentVoid = New CurrentVoidDataTable()
        MyBase.Tables.Add(Me.tableCurrentVoid)
        Me.tableFutureVoid = New FutureVoidDataTable()
        MyBase.Tables.Add(Me.tableFutureVoid)
        Me.tableCurrentRemainingBenefits_DirectShip = New CurrentRemainingBenefits_DirectShipDataTable()
        MyBase.Tables.Add(Me.tableCurrentRemainingBenefits_DirectShip)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeParameters() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCurrentRemainingBenefits() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCurrentIssuance() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFutureRemainingBenefits() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFutureIssuance() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFIID_Items() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCurrentVoid() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFutureVoid() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCurrentRemainingBenefits_DirectShip() As Boolean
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
        Dim ds As dsEBTAccountBalance = New dsEBTAccountBalance()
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
    
    Public Function GetIssuanceList() As Integer()
        Dim issuanceList As List(Of Integer) = New List(Of Integer)
        Dim curBen As CurrentRemainingBenefitsRow
        Dim futureBenefit As FutureRemainingBenefitsRow
        
        If Me.CurrentRemainingBenefits.Count > 0 Then
            For cnt As Integer = 0 To Me.CurrentRemainingBenefits.Count - 1
                curBen = Me.CurrentRemainingBenefits.Item(cnt)
                If Not issuanceList.Contains(CInt(curBen.IssuanceNumber)) Then
                    issuanceList.Add(CInt(curBen.IssuanceNumber))
                End If
            Next
        End If
        
        If Me.FutureRemainingBenefits.Count > 0 Then
            For cnt As Integer = 0 To Me.FutureRemainingBenefits.Count - 1
                futureBenefit = Me.FutureRemainingBenefits.Item(cnt)
                If Not issuanceList.Contains(CInt(futureBenefit.IssuanceNumber)) Then
                    issuanceList.Add(CInt(futureBenefit.IssuanceNumber))
                End If
            Next
        End If
        
        Return issuanceList.ToArray
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ParametersDataTable
        Inherits Global.System.Data.TypedTableBase(Of ParametersRow)
        
        Private columnRecipientNumber As Global.System.Data.DataColumn
        
        Private columnIssuanceNumber As Global.System.Data.DataColumn
        
        Private columnCatSubcat As Global.System.Data.DataColumn
        
        Private columnAvailQuantity As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Parameters"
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
        Public ReadOnly Property RecipientNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecipientNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuanceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuanceNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CatSubcatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCatSubcat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AvailQuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvailQuantity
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ParametersRow
            Get
                Return CType(Me.Rows(index),ParametersRow)
            End Get
        End Property
        
        Public Event ParametersRowChanging As ParametersRowChangeEventHandler
        
        Public Event ParametersRowChanged As ParametersRowChangeEventHandler
        
        Public Event ParametersRowDeleting As ParametersRowChangeEventHandler
        
        Public Event ParametersRowDeleted As ParametersRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddParametersRow(ByVal row As ParametersRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddParametersRow(ByVal RecipientNumber As String, ByVal IssuanceNumber As String, ByVal CatSubcat As String, ByVal AvailQuantity As String) As ParametersRow
            Dim rowParametersRow As ParametersRow = CType(Me.NewRow,ParametersRow)
            Dim columnValuesArray() As Object = New Object() {RecipientNumber, IssuanceNumber, CatSubcat, AvailQuantity}
            rowParametersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowParametersRow)
            Return rowParametersRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ParametersDataTable = CType(MyBase.Clone,ParametersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ParametersDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnRecipientNumber = MyBase.Columns("RecipientNumber")
            Me.columnIssuanceNumber = MyBase.Columns("IssuanceNumber")
            Me.columnCatSubcat = MyBase.Columns("CatSubcat")
            Me.columnAvailQuantity = MyBase.Columns("AvailQuantity")
        End Sub
        
    End Class
    
End Class
