'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsWeightStatusBMIData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsWeightStatusBMIData
    Inherits Global.System.Data.DataSet
    
    Private tableBMIData As BMIDataDataTable
    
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
            If (Not (ds.Tables("BMIData")) Is Nothing) Then
                MyBase.Tables.Add(New BMIDataDataTable(ds.Tables("BMIData")))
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
    Public ReadOnly Property BMIData() As BMIDataDataTable
        Get
            Return Me.tableBMIData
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
        Dim cln As dsWeightStatusBMIData = CType(MyBase.Clone,dsWeightStatusBMIData)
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
            If (Not (ds.Tables("BMIData")) Is Nothing) Then
                MyBase.Tables.Add(New BMIDataDataTable(ds.Tables("BMIData")))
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
        Me.tableBMIData = CType(MyBase.Tables("BMIData"),BMIDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBMIData) Is Nothing) Then
                Me.tableBMIData.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsWeightStatusBMIData"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsWeightStatusBMIData.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBMIData = New BMIDataDataTable()
        MyBase.Tables.Add(Me.tableBMIData)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBMIData() As Boolean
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
        Dim ds As dsWeightStatusBMIData = New dsWeightStatusBMIData()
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
    
    Public Delegate Sub BMIDataRowChangeEventHandler(ByVal sender As Object, ByVal e As BMIDataRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class BMIDataDataTable
        Inherits Global.System.Data.TypedTableBase(Of BMIDataRow)
        
        Private columnGranteeID As Global.System.Data.DataColumn
        
        Private columnGranteeName As Global.System.Data.DataColumn
        
        Private columnAgencyID As Global.System.Data.DataColumn
        
        Private columnAgencyName As Global.System.Data.DataColumn
        
        Private columnWomanUnknownNum As Global.System.Data.DataColumn
        
        Private columnWomanUnknownPct As Global.System.Data.DataColumn
        
        Private columnWomanUnderweightNum As Global.System.Data.DataColumn
        
        Private columnWomanUnderweightPct As Global.System.Data.DataColumn
        
        Private columnWomanNormalNum As Global.System.Data.DataColumn
        
        Private columnWomanNormalPct As Global.System.Data.DataColumn
        
        Private columnWomanOverweightNum As Global.System.Data.DataColumn
        
        Private columnWomanOverweightPct As Global.System.Data.DataColumn
        
        Private columnWomanObeseNum As Global.System.Data.DataColumn
        
        Private columnWomanObesePct As Global.System.Data.DataColumn
        
        Private columnWomanTotal As Global.System.Data.DataColumn
        
        Private columnChildUnknownNum As Global.System.Data.DataColumn
        
        Private columnChildUnknownPct As Global.System.Data.DataColumn
        
        Private columnChildUnderweightNum As Global.System.Data.DataColumn
        
        Private columnChildUnderweightPct As Global.System.Data.DataColumn
        
        Private columnChildNormalNum As Global.System.Data.DataColumn
        
        Private columnChildNormalPct As Global.System.Data.DataColumn
        
        Private columnChildOverweightNum As Global.System.Data.DataColumn
        
        Private columnChildOverweightPct As Global.System.Data.DataColumn
        
        Private columnChildObeseNum As Global.System.Data.DataColumn
        
        Private columnChildObesePct As Global.System.Data.DataColumn
        
        Private columnChildTotal As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BMIData"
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
        Public ReadOnly Property GranteeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGranteeID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GranteeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGranteeName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgencyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgencyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomanUnknownNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomanUnknownNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomanUnknownPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomanUnknownPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomanUnderweightNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomanUnderweightNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomanUnderweightPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomanUnderweightPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomanNormalNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomanNormalNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomanNormalPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomanNormalPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomanOverweightNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomanOverweightNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomanOverweightPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomanOverweightPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomanObeseNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomanObeseNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomanObesePctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomanObesePct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WomanTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWomanTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildUnknownNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildUnknownNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildUnknownPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildUnknownPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildUnderweightNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildUnderweightNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildUnderweightPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildUnderweightPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildNormalNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildNormalNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildNormalPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildNormalPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildOverweightNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildOverweightNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildOverweightPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildOverweightPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildObeseNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildObeseNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildObesePctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildObesePct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildTotal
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BMIDataRow
            Get
                Return CType(Me.Rows(index),BMIDataRow)
            End Get
        End Property
        
        Public Event BMIDataRowChanging As BMIDataRowChangeEventHandler
        
        Public Event BMIDataRowChanged As BMIDataRowChangeEventHandler
        
        Public Event BMIDataRowDeleting As BMIDataRowChangeEventHandler
        
        Public Event BMIDataRowDeleted As BMIDataRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBMIDataRow(ByVal row As BMIDataRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBMIDataRow( _
                    ByVal GranteeID As String,  _
                    ByVal GranteeName As String,  _
                    ByVal AgencyID As String,  _
                    ByVal AgencyName As String,  _
                    ByVal WomanUnknownNum As Integer,  _
                    ByVal WomanUnknownPct As Single,  _
                    ByVal WomanUnderweightNum As Integer,  _
                    ByVal WomanUnderweightPct As Single,  _
                    ByVal WomanNormalNum As Integer,  _
                    ByVal WomanNormalPct As Single,  _
                    ByVal WomanOverweightNum As Integer,  _
                    ByVal WomanOverweightPct As Single,  _
                    ByVal WomanObeseNum As Integer,  _
                    ByVal WomanObesePct As Single,  _
                    ByVal WomanTotal As Integer,  _
                    ByVal ChildUnknownNum As Integer,  _
                    ByVal ChildUnknownPct As Single,  _
                    ByVal ChildUnderweightNum As Integer,  _
                    ByVal ChildUnderweightPct As Single,  _
                    ByVal ChildNormalNum As Integer,  _
                    ByVal ChildNormalPct As Single,  _
                    ByVal ChildOverweightNum As Integer,  _
                    ByVal ChildOverweightPct As Single,  _
                    ByVal ChildObeseNum As Integer,  _
                    ByVal ChildObesePct As Single,  _
                    ByVal ChildTotal As Integer) As BMIDataRow
            Dim rowBMIDataRow As BMIDataRow = CType(Me.NewRow,BMIDataRow)
            Dim columnValuesArray() As Object = New Object() {GranteeID, GranteeName, AgencyID, AgencyName, WomanUnknownNum, WomanUnknownPct, WomanUnderweightNum, WomanUnderweightPct, WomanNormalNum, WomanNormalPct, WomanOverweightNum, WomanOverweightPct, WomanObeseNum, WomanObesePct, WomanTotal, ChildUnknownNum, ChildUnknownPct, ChildUnderweightNum, ChildUnderweightPct, ChildNormalNum, ChildNormalPct, ChildOverweightNum, ChildOverweightPct, ChildObeseNum, ChildObesePct, ChildTotal}
            rowBMIDataRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBMIDataRow)
            Return rowBMIDataRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BMIDataDataTable = CType(MyBase.Clone,BMIDataDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BMIDataDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnGranteeID = MyBase.Columns("GranteeID")
            Me.columnGranteeName = MyBase.Columns("GranteeName")
            Me.columnAgencyID = MyBase.Columns("AgencyID")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnWomanUnknownNum = MyBase.Columns("WomanUnknownNum")
            Me.columnWomanUnknownPct = MyBase.Columns("WomanUnknownPct")
            Me.columnWomanUnderweightNum = MyBase.Columns("WomanUnderweightNum")
            Me.columnWomanUnderweightPct = MyBase.Columns("WomanUnderweightPct")
            Me.columnWomanNormalNum = MyBase.Columns("WomanNormalNum")
            Me.columnWomanNormalPct = MyBase.Columns("WomanNormalPct")
            Me.columnWomanOverweightNum = MyBase.Columns("WomanOverweightNum")
            Me.columnWomanOverweightPct = MyBase.Columns("WomanOverweightPct")
            Me.columnWomanObeseNum = MyBase.Columns("WomanObeseNum")
            Me.columnWomanObesePct = MyBase.Columns("WomanObesePct")
            Me.columnWomanTotal = MyBase.Columns("WomanTotal")
            Me.columnChildUnknownNum = MyBase.Columns("ChildUnknownNum")
            Me.columnChildUnknownPct = MyBase.Columns("ChildUnknownPct")
            Me.columnChildUnderweightNum = MyBase.Columns("ChildUnderweightNum")
            Me.columnChildUnderweightPct = MyBase.Columns("ChildUnderweightPct")
            Me.columnChildNormalNum = MyBase.Columns("ChildNormalNum")
            Me.columnChildNormalPct = MyBase.Columns("ChildNormalPct")
            Me.columnChildOverweightNum = MyBase.Columns("ChildOverweightNum")
            Me.columnChildOverweightPct = MyBase.Columns("ChildOverweightPct")
            Me.columnChildObeseNum = MyBase.Columns("ChildObeseNum")
            Me.columnChildObesePct = MyBase.Columns("ChildObesePct")
            Me.columnChildTotal = MyBase.Columns("ChildTotal")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnGranteeID = New Global.System.Data.DataColumn("GranteeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGranteeID)
            Me.columnGranteeName = New Global.System.Data.DataColumn("GranteeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGranteeName)
            Me.columnAgencyID = New Global.System.Data.DataColumn("AgencyID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyID)
            Me.columnAgencyName = New Global.System.Data.DataColumn("AgencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyName)
            Me.columnWomanUnknownNum = New Global.System.Data.DataColumn("WomanUnknownNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomanUnknownNum)
            Me.columnWomanUnknownPct = New Global.System.Data.DataColumn("WomanUnknownPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomanUnknownPct)
            Me.columnWomanUnderweightNum = New Global.System.Data.DataColumn("WomanUnderweightNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomanUnderweightNum)
            Me.columnWomanUnderweightPct = New Global.System.Data.DataColumn("WomanUnderweightPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomanUnderweightPct)
            Me.columnWomanNormalNum = New Global.System.Data.DataColumn("WomanNormalNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomanNormalNum)
            Me.columnWomanNormalPct = New Global.System.Data.DataColumn("WomanNormalPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomanNormalPct)
            Me.columnWomanOverweightNum = New Global.System.Data.DataColumn("WomanOverweightNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomanOverweightNum)
            Me.columnWomanOverweightPct = New Global.System.Data.DataColumn("WomanOverweightPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomanOverweightPct)
            Me.columnWomanObeseNum = New Global.System.Data.DataColumn("WomanObeseNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomanObeseNum)
            Me.columnWomanObesePct = New Global.System.Data.DataColumn("WomanObesePct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomanObesePct)
            Me.columnWomanTotal = New Global.System.Data.DataColumn("WomanTotal", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWomanTotal)
            Me.columnChildUnknownNum = New Global.System.Data.DataColumn("ChildUnknownNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildUnknownNum)
            Me.columnChildUnknownPct = New Global.System.Data.DataColumn("ChildUnknownPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildUnknownPct)
            Me.columnChildUnderweightNum = New Global.System.Data.DataColumn("ChildUnderweightNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildUnderweightNum)
            Me.columnChildUnderweightPct = New Global.System.Data.DataColumn("ChildUnderweightPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildUnderweightPct)
            Me.columnChildNormalNum = New Global.System.Data.DataColumn("ChildNormalNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildNormalNum)
            Me.columnChildNormalPct = New Global.System.Data.DataColumn("ChildNormalPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildNormalPct)
            Me.columnChildOverweightNum = New Global.System.Data.DataColumn("ChildOverweightNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildOverweightNum)
            Me.columnChildOverweightPct = New Global.System.Data.DataColumn("ChildOverweightPct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildOverweightPct)
            Me.columnChildObeseNum = New Global.System.Data.DataColumn("ChildObeseNum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildObeseNum)
            Me.columnChildObesePct = New Global.System.Data.DataColumn("ChildObesePct", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildObesePct)
            Me.columnChildTotal = New Global.System.Data.DataColumn("ChildTotal", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildTotal)
            Me.columnGranteeID.DefaultValue = CType("",String)
            Me.columnGranteeName.DefaultValue = CType("",String)
            Me.columnAgencyID.DefaultValue = CType("",String)
            Me.columnAgencyName.DefaultValue = CType("",String)
            Me.columnWomanUnknownNum.DefaultValue = CType(0,Integer)
            Me.columnWomanUnknownPct.DefaultValue = CType(0,Single)
            Me.columnWomanUnderweightNum.DefaultValue = CType(0,Integer)
            Me.columnWomanUnderweightPct.DefaultValue = CType(0,Single)
            Me.columnWomanNormalNum.DefaultValue = CType(0,Integer)
            Me.columnWomanNormalPct.DefaultValue = CType(0,Single)
            Me.columnWomanOverweightNum.DefaultValue = CType(0,Integer)
            Me.columnWomanOverweightPct.DefaultValue = CType(0,Single)
            Me.columnWomanObeseNum.DefaultValue = CType(0,Integer)
            Me.columnWomanObesePct.DefaultValue = CType(0,Single)
            Me.columnWomanTotal.DefaultValue = CType(0,Integer)
            Me.columnChildUnknownNum.DefaultValue = CType(0,Integer)
            Me.columnChildUnknownPct.DefaultValue = CType(0,Single)
            Me.columnChildUnderweightNum.DefaultValue = CType(0,Integer)
            Me.columnChildUnderweightPct.DefaultValue = CType(0,Single)
            Me.columnChildNormalNum.DefaultValue = CType(0,Integer)
            Me.columnChildNormalPct.DefaultValue = CType(0,Single)
            Me.columnChildOverweightNum.DefaultValue = CType(0,Integer)
            Me.columnChildOverweightPct.DefaultValue = CType(0,Single)
            Me.columnChildObeseNum.DefaultValue = CType(0,Integer)
            Me.columnChildObesePct.DefaultValue = CType(0,Single)
            Me.columnChildTotal.DefaultValue = CType(0,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBMIDataRow() As BMIDataRow
            Return CType(Me.NewRow,BMIDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BMIDataRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BMIDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BMIDataRowChanged(Me, New BMIDataRowChangeEvent(CType(e.Row,BMIDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BMIDataRowChanging(Me, New BMIDataRowChangeEvent(CType(e.Row,BMIDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BMIDataRowDeleted(Me, New BMIDataRowChangeEvent(CType(e.Row,BMIDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BMIDataRowDeleting(Me, New BMIDataRowChangeEvent(CType(e.Row,BMIDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBMIDataRow(ByVal row As BMIDataRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsWeightStatusBMIData = New dsWeightStatusBMIData()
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
            attribute2.FixedValue = "BMIDataDataTable"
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
    Public Class BMIDataRow
        Inherits Global.System.Data.DataRow
        
        Private tableBMIData As BMIDataDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBMIData = CType(Me.Table,BMIDataDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeID() As String
            Get
                If Me.IsGranteeIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableBMIData.GranteeIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBMIData.GranteeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeName() As String
            Get
                If Me.IsGranteeNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableBMIData.GranteeNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBMIData.GranteeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyID() As String
            Get
                If Me.IsAgencyIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableBMIData.AgencyIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBMIData.AgencyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyName() As String
            Get
                If Me.IsAgencyNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableBMIData.AgencyNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBMIData.AgencyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomanUnknownNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.WomanUnknownNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomanUnknownNum' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.WomanUnknownNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomanUnknownPct() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.WomanUnknownPctColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomanUnknownPct' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.WomanUnknownPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomanUnderweightNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.WomanUnderweightNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomanUnderweightNum' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.WomanUnderweightNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomanUnderweightPct() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.WomanUnderweightPctColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomanUnderweightPct' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.WomanUnderweightPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomanNormalNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.WomanNormalNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomanNormalNum' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.WomanNormalNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomanNormalPct() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.WomanNormalPctColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomanNormalPct' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.WomanNormalPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomanOverweightNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.WomanOverweightNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomanOverweightNum' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.WomanOverweightNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomanOverweightPct() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.WomanOverweightPctColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomanOverweightPct' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.WomanOverweightPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomanObeseNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.WomanObeseNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomanObeseNum' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.WomanObeseNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomanObesePct() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.WomanObesePctColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomanObesePct' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.WomanObesePctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WomanTotal() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.WomanTotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WomanTotal' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.WomanTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildUnknownNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.ChildUnknownNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildUnknownNum' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.ChildUnknownNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildUnknownPct() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.ChildUnknownPctColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildUnknownPct' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.ChildUnknownPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildUnderweightNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.ChildUnderweightNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildUnderweightNum' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.ChildUnderweightNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildUnderweightPct() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.ChildUnderweightPctColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildUnderweightPct' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.ChildUnderweightPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildNormalNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.ChildNormalNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildNormalNum' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.ChildNormalNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildNormalPct() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.ChildNormalPctColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildNormalPct' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.ChildNormalPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildOverweightNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.ChildOverweightNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildOverweightNum' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.ChildOverweightNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildOverweightPct() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.ChildOverweightPctColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildOverweightPct' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.ChildOverweightPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildObeseNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.ChildObeseNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildObeseNum' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.ChildObeseNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildObesePct() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.ChildObesePctColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildObesePct' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.ChildObesePctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildTotal() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBMIData.ChildTotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildTotal' in table 'BMIData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBMIData.ChildTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeIDNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.GranteeIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeIDNull()
            Me(Me.tableBMIData.GranteeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeNameNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.GranteeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeNameNull()
            Me(Me.tableBMIData.GranteeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIDNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.AgencyIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIDNull()
            Me(Me.tableBMIData.AgencyIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.AgencyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyNameNull()
            Me(Me.tableBMIData.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomanUnknownNumNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.WomanUnknownNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomanUnknownNumNull()
            Me(Me.tableBMIData.WomanUnknownNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomanUnknownPctNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.WomanUnknownPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomanUnknownPctNull()
            Me(Me.tableBMIData.WomanUnknownPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomanUnderweightNumNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.WomanUnderweightNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomanUnderweightNumNull()
            Me(Me.tableBMIData.WomanUnderweightNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomanUnderweightPctNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.WomanUnderweightPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomanUnderweightPctNull()
            Me(Me.tableBMIData.WomanUnderweightPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomanNormalNumNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.WomanNormalNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomanNormalNumNull()
            Me(Me.tableBMIData.WomanNormalNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomanNormalPctNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.WomanNormalPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomanNormalPctNull()
            Me(Me.tableBMIData.WomanNormalPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomanOverweightNumNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.WomanOverweightNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomanOverweightNumNull()
            Me(Me.tableBMIData.WomanOverweightNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomanOverweightPctNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.WomanOverweightPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomanOverweightPctNull()
            Me(Me.tableBMIData.WomanOverweightPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomanObeseNumNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.WomanObeseNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomanObeseNumNull()
            Me(Me.tableBMIData.WomanObeseNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomanObesePctNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.WomanObesePctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomanObesePctNull()
            Me(Me.tableBMIData.WomanObesePctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWomanTotalNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.WomanTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWomanTotalNull()
            Me(Me.tableBMIData.WomanTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildUnknownNumNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.ChildUnknownNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildUnknownNumNull()
            Me(Me.tableBMIData.ChildUnknownNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildUnknownPctNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.ChildUnknownPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildUnknownPctNull()
            Me(Me.tableBMIData.ChildUnknownPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildUnderweightNumNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.ChildUnderweightNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildUnderweightNumNull()
            Me(Me.tableBMIData.ChildUnderweightNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildUnderweightPctNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.ChildUnderweightPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildUnderweightPctNull()
            Me(Me.tableBMIData.ChildUnderweightPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildNormalNumNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.ChildNormalNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildNormalNumNull()
            Me(Me.tableBMIData.ChildNormalNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildNormalPctNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.ChildNormalPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildNormalPctNull()
            Me(Me.tableBMIData.ChildNormalPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildOverweightNumNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.ChildOverweightNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildOverweightNumNull()
            Me(Me.tableBMIData.ChildOverweightNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildOverweightPctNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.ChildOverweightPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildOverweightPctNull()
            Me(Me.tableBMIData.ChildOverweightPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildObeseNumNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.ChildObeseNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildObeseNumNull()
            Me(Me.tableBMIData.ChildObeseNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildObesePctNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.ChildObesePctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildObesePctNull()
            Me(Me.tableBMIData.ChildObesePctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildTotalNull() As Boolean
            Return Me.IsNull(Me.tableBMIData.ChildTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildTotalNull()
            Me(Me.tableBMIData.ChildTotalColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BMIDataRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As BMIDataRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BMIDataRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BMIDataRow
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
