'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsCheckRdmpAnalysisByPeerGroup"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsCheckRdmpAnalysisByPeerGroup
    Inherits Global.System.Data.DataSet
    
    Private tableCheckRdmpAnalysisByPeerGroup As CheckRdmpAnalysisByPeerGroupDataTable
    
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
            If (Not (ds.Tables("CheckRdmpAnalysisByPeerGroup")) Is Nothing) Then
                MyBase.Tables.Add(New CheckRdmpAnalysisByPeerGroupDataTable(ds.Tables("CheckRdmpAnalysisByPeerGroup")))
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
    Public ReadOnly Property CheckRdmpAnalysisByPeerGroup() As CheckRdmpAnalysisByPeerGroupDataTable
        Get
            Return Me.tableCheckRdmpAnalysisByPeerGroup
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
        Dim cln As dsCheckRdmpAnalysisByPeerGroup = CType(MyBase.Clone,dsCheckRdmpAnalysisByPeerGroup)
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
            If (Not (ds.Tables("CheckRdmpAnalysisByPeerGroup")) Is Nothing) Then
                MyBase.Tables.Add(New CheckRdmpAnalysisByPeerGroupDataTable(ds.Tables("CheckRdmpAnalysisByPeerGroup")))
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
        Me.tableCheckRdmpAnalysisByPeerGroup = CType(MyBase.Tables("CheckRdmpAnalysisByPeerGroup"),CheckRdmpAnalysisByPeerGroupDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCheckRdmpAnalysisByPeerGroup) Is Nothing) Then
                Me.tableCheckRdmpAnalysisByPeerGroup.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsCheckRdmpAnalysisByPeerGroup"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsCheckRdmpAnalysisByPeerGroup.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCheckRdmpAnalysisByPeerGroup = New CheckRdmpAnalysisByPeerGroupDataTable()
        MyBase.Tables.Add(Me.tableCheckRdmpAnalysisByPeerGroup)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCheckRdmpAnalysisByPeerGroup() As Boolean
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
        Dim ds As dsCheckRdmpAnalysisByPeerGroup = New dsCheckRdmpAnalysisByPeerGroup()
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
    
    Public Delegate Sub CheckRdmpAnalysisByPeerGroupRowChangeEventHandler(ByVal sender As Object, ByVal e As CheckRdmpAnalysisByPeerGroupRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class CheckRdmpAnalysisByPeerGroupDataTable
        Inherits Global.System.Data.TypedTableBase(Of CheckRdmpAnalysisByPeerGroupRow)
        
        Private columnPeerGroup As Global.System.Data.DataColumn
        
        Private columnPeerGroupDesc As Global.System.Data.DataColumn
        
        Private columnNumberOfVendors As Global.System.Data.DataColumn
        
        Private columnNumberHighRisk As Global.System.Data.DataColumn
        
        Private columnNumberException As Global.System.Data.DataColumn
        
        Private columnZeroCount As Global.System.Data.DataColumn
        
        Private columnHundredCount As Global.System.Data.DataColumn
        
        Private columnHundredFifteenCount As Global.System.Data.DataColumn
        
        Private columnHundredTwentyCount As Global.System.Data.DataColumn
        
        Private columnHundredThirtyCount As Global.System.Data.DataColumn
        
        Private columnHundredFortyCount As Global.System.Data.DataColumn
        
        Private columnOverHundredFortyCount As Global.System.Data.DataColumn
        
        Private columnTotalChecksCount As Global.System.Data.DataColumn
        
        Private columnZeroValue As Global.System.Data.DataColumn
        
        Private columnHundredValue As Global.System.Data.DataColumn
        
        Private columnHundredFifteenValue As Global.System.Data.DataColumn
        
        Private columnHundredTwentyValue As Global.System.Data.DataColumn
        
        Private columnHundredThirtyValue As Global.System.Data.DataColumn
        
        Private columnHundredFortyValue As Global.System.Data.DataColumn
        
        Private columnOverHundredFortyValue As Global.System.Data.DataColumn
        
        Private columnTotalChecksValue As Global.System.Data.DataColumn
        
        Private columnZeroPercent As Global.System.Data.DataColumn
        
        Private columnHundredPercent As Global.System.Data.DataColumn
        
        Private columnHundredFifteenPercent As Global.System.Data.DataColumn
        
        Private columnHundredTwentyPercent As Global.System.Data.DataColumn
        
        Private columnHundredThirtyPercent As Global.System.Data.DataColumn
        
        Private columnHundredFortypercent As Global.System.Data.DataColumn
        
        Private columnOverHundredFortyPercent As Global.System.Data.DataColumn
        
        Private columnTotalChecksPercent As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CheckRdmpAnalysisByPeerGroup"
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
        Public ReadOnly Property PeerGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPeerGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PeerGroupDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPeerGroupDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumberOfVendorsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberOfVendors
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumberHighRiskColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberHighRisk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumberExceptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberException
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZeroCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZeroCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredFifteenCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredFifteenCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredTwentyCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredTwentyCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredThirtyCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredThirtyCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredFortyCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredFortyCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OverHundredFortyCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverHundredFortyCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalChecksCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalChecksCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZeroValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZeroValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredFifteenValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredFifteenValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredTwentyValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredTwentyValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredThirtyValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredThirtyValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredFortyValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredFortyValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OverHundredFortyValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverHundredFortyValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalChecksValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalChecksValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZeroPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZeroPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredFifteenPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredFifteenPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredTwentyPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredTwentyPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredThirtyPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredThirtyPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredFortypercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredFortypercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OverHundredFortyPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverHundredFortyPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalChecksPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalChecksPercent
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CheckRdmpAnalysisByPeerGroupRow
            Get
                Return CType(Me.Rows(index),CheckRdmpAnalysisByPeerGroupRow)
            End Get
        End Property
        
        Public Event CheckRdmpAnalysisByPeerGroupRowChanging As CheckRdmpAnalysisByPeerGroupRowChangeEventHandler
        
        Public Event CheckRdmpAnalysisByPeerGroupRowChanged As CheckRdmpAnalysisByPeerGroupRowChangeEventHandler
        
        Public Event CheckRdmpAnalysisByPeerGroupRowDeleting As CheckRdmpAnalysisByPeerGroupRowChangeEventHandler
        
        Public Event CheckRdmpAnalysisByPeerGroupRowDeleted As CheckRdmpAnalysisByPeerGroupRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCheckRdmpAnalysisByPeerGroupRow(ByVal row As CheckRdmpAnalysisByPeerGroupRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCheckRdmpAnalysisByPeerGroupRow( _
                    ByVal PeerGroup As Integer,  _
                    ByVal PeerGroupDesc As String,  _
                    ByVal NumberOfVendors As Integer,  _
                    ByVal NumberHighRisk As Integer,  _
                    ByVal NumberException As Integer,  _
                    ByVal ZeroCount As Integer,  _
                    ByVal HundredCount As Integer,  _
                    ByVal HundredFifteenCount As Integer,  _
                    ByVal HundredTwentyCount As Integer,  _
                    ByVal HundredThirtyCount As Integer,  _
                    ByVal HundredFortyCount As Integer,  _
                    ByVal OverHundredFortyCount As Integer,  _
                    ByVal TotalChecksCount As Integer,  _
                    ByVal ZeroValue As Double,  _
                    ByVal HundredValue As Double,  _
                    ByVal HundredFifteenValue As Double,  _
                    ByVal HundredTwentyValue As Double,  _
                    ByVal HundredThirtyValue As Double,  _
                    ByVal HundredFortyValue As Double,  _
                    ByVal OverHundredFortyValue As Double,  _
                    ByVal TotalChecksValue As Double,  _
                    ByVal ZeroPercent As Double,  _
                    ByVal HundredPercent As Double,  _
                    ByVal HundredFifteenPercent As Double,  _
                    ByVal HundredTwentyPercent As Double,  _
                    ByVal HundredThirtyPercent As Double,  _
                    ByVal HundredFortypercent As Double,  _
                    ByVal OverHundredFortyPercent As Double,  _
                    ByVal TotalChecksPercent As Double) As CheckRdmpAnalysisByPeerGroupRow
            Dim rowCheckRdmpAnalysisByPeerGroupRow As CheckRdmpAnalysisByPeerGroupRow = CType(Me.NewRow,CheckRdmpAnalysisByPeerGroupRow)
            Dim columnValuesArray() As Object = New Object() {PeerGroup, PeerGroupDesc, NumberOfVendors, NumberHighRisk, NumberException, ZeroCount, HundredCount, HundredFifteenCount, HundredTwentyCount, HundredThirtyCount, HundredFortyCount, OverHundredFortyCount, TotalChecksCount, ZeroValue, HundredValue, HundredFifteenValue, HundredTwentyValue, HundredThirtyValue, HundredFortyValue, OverHundredFortyValue, TotalChecksValue, ZeroPercent, HundredPercent, HundredFifteenPercent, HundredTwentyPercent, HundredThirtyPercent, HundredFortypercent, OverHundredFortyPercent, TotalChecksPercent}
            rowCheckRdmpAnalysisByPeerGroupRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCheckRdmpAnalysisByPeerGroupRow)
            Return rowCheckRdmpAnalysisByPeerGroupRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CheckRdmpAnalysisByPeerGroupDataTable = CType(MyBase.Clone,CheckRdmpAnalysisByPeerGroupDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CheckRdmpAnalysisByPeerGroupDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPeerGroup = MyBase.Columns("PeerGroup")
            Me.columnPeerGroupDesc = MyBase.Columns("PeerGroupDesc")
            Me.columnNumberOfVendors = MyBase.Columns("NumberOfVendors")
            Me.columnNumberHighRisk = MyBase.Columns("NumberHighRisk")
            Me.columnNumberException = MyBase.Columns("NumberException")
            Me.columnZeroCount = MyBase.Columns("ZeroCount")
            Me.columnHundredCount = MyBase.Columns("HundredCount")
            Me.columnHundredFifteenCount = MyBase.Columns("HundredFifteenCount")
            Me.columnHundredTwentyCount = MyBase.Columns("HundredTwentyCount")
            Me.columnHundredThirtyCount = MyBase.Columns("HundredThirtyCount")
            Me.columnHundredFortyCount = MyBase.Columns("HundredFortyCount")
            Me.columnOverHundredFortyCount = MyBase.Columns("OverHundredFortyCount")
            Me.columnTotalChecksCount = MyBase.Columns("TotalChecksCount")
            Me.columnZeroValue = MyBase.Columns("ZeroValue")
            Me.columnHundredValue = MyBase.Columns("HundredValue")
            Me.columnHundredFifteenValue = MyBase.Columns("HundredFifteenValue")
            Me.columnHundredTwentyValue = MyBase.Columns("HundredTwentyValue")
            Me.columnHundredThirtyValue = MyBase.Columns("HundredThirtyValue")
            Me.columnHundredFortyValue = MyBase.Columns("HundredFortyValue")
            Me.columnOverHundredFortyValue = MyBase.Columns("OverHundredFortyValue")
            Me.columnTotalChecksValue = MyBase.Columns("TotalChecksValue")
            Me.columnZeroPercent = MyBase.Columns("ZeroPercent")
            Me.columnHundredPercent = MyBase.Columns("HundredPercent")
            Me.columnHundredFifteenPercent = MyBase.Columns("HundredFifteenPercent")
            Me.columnHundredTwentyPercent = MyBase.Columns("HundredTwentyPercent")
            Me.columnHundredThirtyPercent = MyBase.Columns("HundredThirtyPercent")
            Me.columnHundredFortypercent = MyBase.Columns("HundredFortypercent")
            Me.columnOverHundredFortyPercent = MyBase.Columns("OverHundredFortyPercent")
            Me.columnTotalChecksPercent = MyBase.Columns("TotalChecksPercent")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPeerGroup = New Global.System.Data.DataColumn("PeerGroup", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeerGroup)
            Me.columnPeerGroupDesc = New Global.System.Data.DataColumn("PeerGroupDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeerGroupDesc)
            Me.columnNumberOfVendors = New Global.System.Data.DataColumn("NumberOfVendors", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumberOfVendors)
            Me.columnNumberHighRisk = New Global.System.Data.DataColumn("NumberHighRisk", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumberHighRisk)
            Me.columnNumberException = New Global.System.Data.DataColumn("NumberException", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumberException)
            Me.columnZeroCount = New Global.System.Data.DataColumn("ZeroCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZeroCount)
            Me.columnHundredCount = New Global.System.Data.DataColumn("HundredCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredCount)
            Me.columnHundredFifteenCount = New Global.System.Data.DataColumn("HundredFifteenCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredFifteenCount)
            Me.columnHundredTwentyCount = New Global.System.Data.DataColumn("HundredTwentyCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredTwentyCount)
            Me.columnHundredThirtyCount = New Global.System.Data.DataColumn("HundredThirtyCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredThirtyCount)
            Me.columnHundredFortyCount = New Global.System.Data.DataColumn("HundredFortyCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredFortyCount)
            Me.columnOverHundredFortyCount = New Global.System.Data.DataColumn("OverHundredFortyCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverHundredFortyCount)
            Me.columnTotalChecksCount = New Global.System.Data.DataColumn("TotalChecksCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalChecksCount)
            Me.columnZeroValue = New Global.System.Data.DataColumn("ZeroValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZeroValue)
            Me.columnHundredValue = New Global.System.Data.DataColumn("HundredValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredValue)
            Me.columnHundredFifteenValue = New Global.System.Data.DataColumn("HundredFifteenValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredFifteenValue)
            Me.columnHundredTwentyValue = New Global.System.Data.DataColumn("HundredTwentyValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredTwentyValue)
            Me.columnHundredThirtyValue = New Global.System.Data.DataColumn("HundredThirtyValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredThirtyValue)
            Me.columnHundredFortyValue = New Global.System.Data.DataColumn("HundredFortyValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredFortyValue)
            Me.columnOverHundredFortyValue = New Global.System.Data.DataColumn("OverHundredFortyValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverHundredFortyValue)
            Me.columnTotalChecksValue = New Global.System.Data.DataColumn("TotalChecksValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalChecksValue)
            Me.columnZeroPercent = New Global.System.Data.DataColumn("ZeroPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZeroPercent)
            Me.columnHundredPercent = New Global.System.Data.DataColumn("HundredPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredPercent)
            Me.columnHundredFifteenPercent = New Global.System.Data.DataColumn("HundredFifteenPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredFifteenPercent)
            Me.columnHundredTwentyPercent = New Global.System.Data.DataColumn("HundredTwentyPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredTwentyPercent)
            Me.columnHundredThirtyPercent = New Global.System.Data.DataColumn("HundredThirtyPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredThirtyPercent)
            Me.columnHundredFortypercent = New Global.System.Data.DataColumn("HundredFortypercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredFortypercent)
            Me.columnOverHundredFortyPercent = New Global.System.Data.DataColumn("OverHundredFortyPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverHundredFortyPercent)
            Me.columnTotalChecksPercent = New Global.System.Data.DataColumn("TotalChecksPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalChecksPercent)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCheckRdmpAnalysisByPeerGroupRow() As CheckRdmpAnalysisByPeerGroupRow
            Return CType(Me.NewRow,CheckRdmpAnalysisByPeerGroupRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CheckRdmpAnalysisByPeerGroupRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CheckRdmpAnalysisByPeerGroupRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CheckRdmpAnalysisByPeerGroupRowChanged(Me, New CheckRdmpAnalysisByPeerGroupRowChangeEvent(CType(e.Row,CheckRdmpAnalysisByPeerGroupRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CheckRdmpAnalysisByPeerGroupRowChanging(Me, New CheckRdmpAnalysisByPeerGroupRowChangeEvent(CType(e.Row,CheckRdmpAnalysisByPeerGroupRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CheckRdmpAnalysisByPeerGroupRowDeleted(Me, New CheckRdmpAnalysisByPeerGroupRowChangeEvent(CType(e.Row,CheckRdmpAnalysisByPeerGroupRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CheckRdmpAnalysisByPeerGroupRowDeleting(Me, New CheckRdmpAnalysisByPeerGroupRowChangeEvent(CType(e.Row,CheckRdmpAnalysisByPeerGroupRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCheckRdmpAnalysisByPeerGroupRow(ByVal row As CheckRdmpAnalysisByPeerGroupRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCheckRdmpAnalysisByPeerGroup = New dsCheckRdmpAnalysisByPeerGroup()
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
            attribute2.FixedValue = "CheckRdmpAnalysisByPeerGroupDataTable"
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
    Public Class CheckRdmpAnalysisByPeerGroupRow
        Inherits Global.System.Data.DataRow
        
        Private tableCheckRdmpAnalysisByPeerGroup As CheckRdmpAnalysisByPeerGroupDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCheckRdmpAnalysisByPeerGroup = CType(Me.Table,CheckRdmpAnalysisByPeerGroupDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PeerGroup() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.PeerGroupColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeerGroup' in table 'CheckRdmpAnalysisByPeerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.PeerGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PeerGroupDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.PeerGroupDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeerGroupDesc' in table 'CheckRdmpAnalysisByPeerGroup' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.PeerGroupDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfVendors() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.NumberOfVendorsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfVendors' in table 'CheckRdmpAnalysisByPeerGroup' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.NumberOfVendorsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberHighRisk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.NumberHighRiskColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberHighRisk' in table 'CheckRdmpAnalysisByPeerGroup' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.NumberHighRiskColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberException() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.NumberExceptionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberException' in table 'CheckRdmpAnalysisByPeerGroup' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.NumberExceptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZeroCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.ZeroCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZeroCount' in table 'CheckRdmpAnalysisByPeerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.ZeroCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredCount' in table 'CheckRdmpAnalysisByPeerGroup' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredFifteenCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFifteenCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredFifteenCount' in table 'CheckRdmpAnalysisByPeerGroup'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFifteenCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredTwentyCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredTwentyCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredTwentyCount' in table 'CheckRdmpAnalysisByPeerGroup' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredTwentyCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredThirtyCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredThirtyCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredThirtyCount' in table 'CheckRdmpAnalysisByPeerGroup' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredThirtyCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredFortyCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFortyCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredFortyCount' in table 'CheckRdmpAnalysisByPeerGroup' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFortyCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OverHundredFortyCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.OverHundredFortyCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverHundredFortyCount' in table 'CheckRdmpAnalysisByPeerGroup"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.OverHundredFortyCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalChecksCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.TotalChecksCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalChecksCount' in table 'CheckRdmpAnalysisByPeerGroup' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.TotalChecksCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZeroValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.ZeroValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZeroValue' in table 'CheckRdmpAnalysisByPeerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.ZeroValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredValue' in table 'CheckRdmpAnalysisByPeerGroup' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredFifteenValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFifteenValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredFifteenValue' in table 'CheckRdmpAnalysisByPeerGroup' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFifteenValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredTwentyValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredTwentyValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredTwentyValue' in table 'CheckRdmpAnalysisByPeerGroup' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredTwentyValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredThirtyValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredThirtyValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredThirtyValue' in table 'CheckRdmpAnalysisByPeerGroup' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredThirtyValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredFortyValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFortyValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredFortyValue' in table 'CheckRdmpAnalysisByPeerGroup' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFortyValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OverHundredFortyValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.OverHundredFortyValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverHundredFortyValue' in table 'CheckRdmpAnalysisByPeerGroup"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.OverHundredFortyValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalChecksValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.TotalChecksValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalChecksValue' in table 'CheckRdmpAnalysisByPeerGroup' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.TotalChecksValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZeroPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.ZeroPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZeroPercent' in table 'CheckRdmpAnalysisByPeerGroup' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.ZeroPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredPercent' in table 'CheckRdmpAnalysisByPeerGroup' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredFifteenPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFifteenPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredFifteenPercent' in table 'CheckRdmpAnalysisByPeerGroup"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFifteenPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredTwentyPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredTwentyPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredTwentyPercent' in table 'CheckRdmpAnalysisByPeerGroup' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredTwentyPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredThirtyPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredThirtyPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredThirtyPercent' in table 'CheckRdmpAnalysisByPeerGroup' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredThirtyPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredFortypercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFortypercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredFortypercent' in table 'CheckRdmpAnalysisByPeerGroup' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFortypercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OverHundredFortyPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.OverHundredFortyPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverHundredFortyPercent' in table 'CheckRdmpAnalysisByPeerGrou"& _ 
                            "p' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.OverHundredFortyPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalChecksPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCheckRdmpAnalysisByPeerGroup.TotalChecksPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalChecksPercent' in table 'CheckRdmpAnalysisByPeerGroup' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCheckRdmpAnalysisByPeerGroup.TotalChecksPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPeerGroupNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.PeerGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPeerGroupNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.PeerGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPeerGroupDescNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.PeerGroupDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPeerGroupDescNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.PeerGroupDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfVendorsNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.NumberOfVendorsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfVendorsNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.NumberOfVendorsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberHighRiskNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.NumberHighRiskColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberHighRiskNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.NumberHighRiskColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberExceptionNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.NumberExceptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberExceptionNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.NumberExceptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZeroCountNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.ZeroCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZeroCountNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.ZeroCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredCountNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredCountNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredFifteenCountNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFifteenCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredFifteenCountNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFifteenCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredTwentyCountNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredTwentyCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredTwentyCountNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredTwentyCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredThirtyCountNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredThirtyCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredThirtyCountNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredThirtyCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredFortyCountNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFortyCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredFortyCountNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFortyCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOverHundredFortyCountNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.OverHundredFortyCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOverHundredFortyCountNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.OverHundredFortyCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalChecksCountNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.TotalChecksCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalChecksCountNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.TotalChecksCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZeroValueNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.ZeroValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZeroValueNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.ZeroValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredValueNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredValueNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredFifteenValueNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFifteenValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredFifteenValueNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFifteenValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredTwentyValueNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredTwentyValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredTwentyValueNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredTwentyValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredThirtyValueNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredThirtyValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredThirtyValueNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredThirtyValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredFortyValueNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFortyValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredFortyValueNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFortyValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOverHundredFortyValueNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.OverHundredFortyValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOverHundredFortyValueNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.OverHundredFortyValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalChecksValueNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.TotalChecksValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalChecksValueNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.TotalChecksValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZeroPercentNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.ZeroPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZeroPercentNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.ZeroPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredPercentNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredPercentNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredFifteenPercentNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFifteenPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredFifteenPercentNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFifteenPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredTwentyPercentNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredTwentyPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredTwentyPercentNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredTwentyPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredThirtyPercentNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredThirtyPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredThirtyPercentNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredThirtyPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredFortypercentNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFortypercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredFortypercentNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.HundredFortypercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOverHundredFortyPercentNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.OverHundredFortyPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOverHundredFortyPercentNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.OverHundredFortyPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalChecksPercentNull() As Boolean
            Return Me.IsNull(Me.tableCheckRdmpAnalysisByPeerGroup.TotalChecksPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalChecksPercentNull()
            Me(Me.tableCheckRdmpAnalysisByPeerGroup.TotalChecksPercentColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CheckRdmpAnalysisByPeerGroupRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CheckRdmpAnalysisByPeerGroupRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CheckRdmpAnalysisByPeerGroupRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CheckRdmpAnalysisByPeerGroupRow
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
