'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsComPrenatalPostpartumCert"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1012")>  _
Public Class dsComPrenatalPostpartumCert
    Inherits Global.System.Data.DataSet
    
    Private tableComPrenatalPostpartumCert As ComPrenatalPostpartumCertDataTable
    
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
            If (Not (ds.Tables("ComPrenatalPostpartumCert")) Is Nothing) Then
                MyBase.Tables.Add(New ComPrenatalPostpartumCertDataTable(ds.Tables("ComPrenatalPostpartumCert")))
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
    Public ReadOnly Property ComPrenatalPostpartumCert() As ComPrenatalPostpartumCertDataTable
        Get
            Return Me.tableComPrenatalPostpartumCert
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
        Dim cln As dsComPrenatalPostpartumCert = CType(MyBase.Clone,dsComPrenatalPostpartumCert)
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
            If (Not (ds.Tables("ComPrenatalPostpartumCert")) Is Nothing) Then
                MyBase.Tables.Add(New ComPrenatalPostpartumCertDataTable(ds.Tables("ComPrenatalPostpartumCert")))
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
        Me.tableComPrenatalPostpartumCert = CType(MyBase.Tables("ComPrenatalPostpartumCert"),ComPrenatalPostpartumCertDataTable)
        If (initTable = true) Then
            If (Not (Me.tableComPrenatalPostpartumCert) Is Nothing) Then
                Me.tableComPrenatalPostpartumCert.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsComPrenatalPostpartumCert"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsComPrenatalPostpartumCert.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableComPrenatalPostpartumCert = New ComPrenatalPostpartumCertDataTable()
        MyBase.Tables.Add(Me.tableComPrenatalPostpartumCert)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeComPrenatalPostpartumCert() As Boolean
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
        Dim ds As dsComPrenatalPostpartumCert = New dsComPrenatalPostpartumCert()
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
    
    Public Delegate Sub ComPrenatalPostpartumCertRowChangeEventHandler(ByVal sender As Object, ByVal e As ComPrenatalPostpartumCertRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ComPrenatalPostpartumCertDataTable
        Inherits Global.System.Data.TypedTableBase(Of ComPrenatalPostpartumCertRow)
        
        Private columnAgencyID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnClinicID As Global.System.Data.DataColumn
        
        Private columnClinicName As Global.System.Data.DataColumn
        
        Private columnTOTAL As Global.System.Data.DataColumn
        
        Private columnNBF_WIC As Global.System.Data.DataColumn
        
        Private columnNBF_WICPct As Global.System.Data.DataColumn
        
        Private columnNBF_NonWIC As Global.System.Data.DataColumn
        
        Private columnNBF_NonWICPct As Global.System.Data.DataColumn
        
        Private columnBF_WIC As Global.System.Data.DataColumn
        
        Private columnBF_WICPct As Global.System.Data.DataColumn
        
        Private columnBF_NonWIC As Global.System.Data.DataColumn
        
        Private columnBF_NonWICPct As Global.System.Data.DataColumn
        
        Private columnWicTotal As Global.System.Data.DataColumn
        
        Private columnWICTotalPct As Global.System.Data.DataColumn
        
        Private columnNonWicTotal As Global.System.Data.DataColumn
        
        Private columnNonWicTotalPct As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ComPrenatalPostpartumCert"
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
        Public ReadOnly Property AgencyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NBF_WICColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNBF_WIC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NBF_WICPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNBF_WICPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NBF_NonWICColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNBF_NonWIC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NBF_NonWICPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNBF_NonWICPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BF_WICColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBF_WIC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BF_WICPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBF_WICPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BF_NonWICColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBF_NonWIC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BF_NonWICPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBF_NonWICPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WICTotalPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICTotalPct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonWicTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonWicTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonWicTotalPctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonWicTotalPct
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ComPrenatalPostpartumCertRow
            Get
                Return CType(Me.Rows(index),ComPrenatalPostpartumCertRow)
            End Get
        End Property
        
        Public Event ComPrenatalPostpartumCertRowChanging As ComPrenatalPostpartumCertRowChangeEventHandler
        
        Public Event ComPrenatalPostpartumCertRowChanged As ComPrenatalPostpartumCertRowChangeEventHandler
        
        Public Event ComPrenatalPostpartumCertRowDeleting As ComPrenatalPostpartumCertRowChangeEventHandler
        
        Public Event ComPrenatalPostpartumCertRowDeleted As ComPrenatalPostpartumCertRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddComPrenatalPostpartumCertRow(ByVal row As ComPrenatalPostpartumCertRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddComPrenatalPostpartumCertRow(ByVal AgencyID As String, ByVal Name As String, ByVal ClinicID As String, ByVal ClinicName As String, ByVal TOTAL As Integer, ByVal NBF_WIC As Integer, ByVal NBF_WICPct As Decimal, ByVal NBF_NonWIC As Integer, ByVal NBF_NonWICPct As Decimal, ByVal BF_WIC As Integer, ByVal BF_WICPct As Decimal, ByVal BF_NonWIC As Integer, ByVal BF_NonWICPct As Decimal, ByVal WicTotal As Integer, ByVal WICTotalPct As Decimal, ByVal NonWicTotal As Integer, ByVal NonWicTotalPct As Decimal) As ComPrenatalPostpartumCertRow
            Dim rowComPrenatalPostpartumCertRow As ComPrenatalPostpartumCertRow = CType(Me.NewRow,ComPrenatalPostpartumCertRow)
            Dim columnValuesArray() As Object = New Object() {AgencyID, Name, ClinicID, ClinicName, TOTAL, NBF_WIC, NBF_WICPct, NBF_NonWIC, NBF_NonWICPct, BF_WIC, BF_WICPct, BF_NonWIC, BF_NonWICPct, WicTotal, WICTotalPct, NonWicTotal, NonWicTotalPct}
            rowComPrenatalPostpartumCertRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowComPrenatalPostpartumCertRow)
            Return rowComPrenatalPostpartumCertRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ComPrenatalPostpartumCertDataTable = CType(MyBase.Clone,ComPrenatalPostpartumCertDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ComPrenatalPostpartumCertDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAgencyID = MyBase.Columns("AgencyID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnClinicID = MyBase.Columns("ClinicID")
            Me.columnClinicName = MyBase.Columns("ClinicName")
            Me.columnTOTAL = MyBase.Columns("TOTAL")
            Me.columnNBF_WIC = MyBase.Columns("NBF_WIC")
            Me.columnNBF_WICPct = MyBase.Columns("NBF_WICPct")
            Me.columnNBF_NonWIC = MyBase.Columns("NBF_NonWIC")
            Me.columnNBF_NonWICPct = MyBase.Columns("NBF_NonWICPct")
            Me.columnBF_WIC = MyBase.Columns("BF_WIC")
            Me.columnBF_WICPct = MyBase.Columns("BF_WICPct")
            Me.columnBF_NonWIC = MyBase.Columns("BF_NonWIC")
            Me.columnBF_NonWICPct = MyBase.Columns("BF_NonWICPct")
            Me.columnWicTotal = MyBase.Columns("WicTotal")
            Me.columnWICTotalPct = MyBase.Columns("WICTotalPct")
            Me.columnNonWicTotal = MyBase.Columns("NonWicTotal")
            Me.columnNonWicTotalPct = MyBase.Columns("NonWicTotalPct")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAgencyID = New Global.System.Data.DataColumn("AgencyID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnClinicID = New Global.System.Data.DataColumn("ClinicID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicID)
            Me.columnClinicName = New Global.System.Data.DataColumn("ClinicName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicName)
            Me.columnTOTAL = New Global.System.Data.DataColumn("TOTAL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL)
            Me.columnNBF_WIC = New Global.System.Data.DataColumn("NBF_WIC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNBF_WIC)
            Me.columnNBF_WICPct = New Global.System.Data.DataColumn("NBF_WICPct", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNBF_WICPct)
            Me.columnNBF_NonWIC = New Global.System.Data.DataColumn("NBF_NonWIC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNBF_NonWIC)
            Me.columnNBF_NonWICPct = New Global.System.Data.DataColumn("NBF_NonWICPct", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNBF_NonWICPct)
            Me.columnBF_WIC = New Global.System.Data.DataColumn("BF_WIC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBF_WIC)
            Me.columnBF_WICPct = New Global.System.Data.DataColumn("BF_WICPct", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBF_WICPct)
            Me.columnBF_NonWIC = New Global.System.Data.DataColumn("BF_NonWIC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBF_NonWIC)
            Me.columnBF_NonWICPct = New Global.System.Data.DataColumn("BF_NonWICPct", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBF_NonWICPct)
            Me.columnWicTotal = New Global.System.Data.DataColumn("WicTotal", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicTotal)
            Me.columnWICTotalPct = New Global.System.Data.DataColumn("WICTotalPct", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICTotalPct)
            Me.columnNonWicTotal = New Global.System.Data.DataColumn("NonWicTotal", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonWicTotal)
            Me.columnNonWicTotalPct = New Global.System.Data.DataColumn("NonWicTotalPct", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonWicTotalPct)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewComPrenatalPostpartumCertRow() As ComPrenatalPostpartumCertRow
            Return CType(Me.NewRow,ComPrenatalPostpartumCertRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ComPrenatalPostpartumCertRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ComPrenatalPostpartumCertRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ComPrenatalPostpartumCertRowChangedEvent) Is Nothing) Then
                RaiseEvent ComPrenatalPostpartumCertRowChanged(Me, New ComPrenatalPostpartumCertRowChangeEvent(CType(e.Row,ComPrenatalPostpartumCertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ComPrenatalPostpartumCertRowChangingEvent) Is Nothing) Then
                RaiseEvent ComPrenatalPostpartumCertRowChanging(Me, New ComPrenatalPostpartumCertRowChangeEvent(CType(e.Row,ComPrenatalPostpartumCertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ComPrenatalPostpartumCertRowDeletedEvent) Is Nothing) Then
                RaiseEvent ComPrenatalPostpartumCertRowDeleted(Me, New ComPrenatalPostpartumCertRowChangeEvent(CType(e.Row,ComPrenatalPostpartumCertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ComPrenatalPostpartumCertRowDeletingEvent) Is Nothing) Then
                RaiseEvent ComPrenatalPostpartumCertRowDeleting(Me, New ComPrenatalPostpartumCertRowChangeEvent(CType(e.Row,ComPrenatalPostpartumCertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveComPrenatalPostpartumCertRow(ByVal row As ComPrenatalPostpartumCertRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsComPrenatalPostpartumCert = New dsComPrenatalPostpartumCert()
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
            attribute2.FixedValue = "ComPrenatalPostpartumCertDataTable"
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
    Public Class ComPrenatalPostpartumCertRow
        Inherits Global.System.Data.DataRow
        
        Private tableComPrenatalPostpartumCert As ComPrenatalPostpartumCertDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableComPrenatalPostpartumCert = CType(Me.Table,ComPrenatalPostpartumCertDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyID() As String
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.AgencyIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyID' in table 'ComPrenatalPostpartumCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.AgencyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'ComPrenatalPostpartumCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicID() As String
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.ClinicIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicID' in table 'ComPrenatalPostpartumCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.ClinicIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicName() As String
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.ClinicNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicName' in table 'ComPrenatalPostpartumCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.ClinicNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOTAL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.TOTALColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTAL' in table 'ComPrenatalPostpartumCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NBF_WIC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.NBF_WICColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NBF_WIC' in table 'ComPrenatalPostpartumCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.NBF_WICColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NBF_WICPct() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.NBF_WICPctColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NBF_WICPct' in table 'ComPrenatalPostpartumCert' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.NBF_WICPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NBF_NonWIC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.NBF_NonWICColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NBF_NonWIC' in table 'ComPrenatalPostpartumCert' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.NBF_NonWICColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NBF_NonWICPct() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.NBF_NonWICPctColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NBF_NonWICPct' in table 'ComPrenatalPostpartumCert' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.NBF_NonWICPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BF_WIC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.BF_WICColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BF_WIC' in table 'ComPrenatalPostpartumCert' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.BF_WICColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BF_WICPct() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.BF_WICPctColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BF_WICPct' in table 'ComPrenatalPostpartumCert' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.BF_WICPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BF_NonWIC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.BF_NonWICColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BF_NonWIC' in table 'ComPrenatalPostpartumCert' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.BF_NonWICColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BF_NonWICPct() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.BF_NonWICPctColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BF_NonWICPct' in table 'ComPrenatalPostpartumCert' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.BF_NonWICPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicTotal() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.WicTotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicTotal' in table 'ComPrenatalPostpartumCert' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.WicTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICTotalPct() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.WICTotalPctColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WICTotalPct' in table 'ComPrenatalPostpartumCert' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.WICTotalPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonWicTotal() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.NonWicTotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonWicTotal' in table 'ComPrenatalPostpartumCert' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.NonWicTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonWicTotalPct() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComPrenatalPostpartumCert.NonWicTotalPctColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonWicTotalPct' in table 'ComPrenatalPostpartumCert' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComPrenatalPostpartumCert.NonWicTotalPctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIDNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.AgencyIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIDNull()
            Me(Me.tableComPrenatalPostpartumCert.AgencyIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tableComPrenatalPostpartumCert.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicIDNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.ClinicIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicIDNull()
            Me(Me.tableComPrenatalPostpartumCert.ClinicIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicNameNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.ClinicNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicNameNull()
            Me(Me.tableComPrenatalPostpartumCert.ClinicNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOTALNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.TOTALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOTALNull()
            Me(Me.tableComPrenatalPostpartumCert.TOTALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNBF_WICNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.NBF_WICColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNBF_WICNull()
            Me(Me.tableComPrenatalPostpartumCert.NBF_WICColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNBF_WICPctNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.NBF_WICPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNBF_WICPctNull()
            Me(Me.tableComPrenatalPostpartumCert.NBF_WICPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNBF_NonWICNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.NBF_NonWICColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNBF_NonWICNull()
            Me(Me.tableComPrenatalPostpartumCert.NBF_NonWICColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNBF_NonWICPctNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.NBF_NonWICPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNBF_NonWICPctNull()
            Me(Me.tableComPrenatalPostpartumCert.NBF_NonWICPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBF_WICNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.BF_WICColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBF_WICNull()
            Me(Me.tableComPrenatalPostpartumCert.BF_WICColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBF_WICPctNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.BF_WICPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBF_WICPctNull()
            Me(Me.tableComPrenatalPostpartumCert.BF_WICPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBF_NonWICNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.BF_NonWICColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBF_NonWICNull()
            Me(Me.tableComPrenatalPostpartumCert.BF_NonWICColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBF_NonWICPctNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.BF_NonWICPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBF_NonWICPctNull()
            Me(Me.tableComPrenatalPostpartumCert.BF_NonWICPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicTotalNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.WicTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicTotalNull()
            Me(Me.tableComPrenatalPostpartumCert.WicTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWICTotalPctNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.WICTotalPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWICTotalPctNull()
            Me(Me.tableComPrenatalPostpartumCert.WICTotalPctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonWicTotalNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.NonWicTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonWicTotalNull()
            Me(Me.tableComPrenatalPostpartumCert.NonWicTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonWicTotalPctNull() As Boolean
            Return Me.IsNull(Me.tableComPrenatalPostpartumCert.NonWicTotalPctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonWicTotalPctNull()
            Me(Me.tableComPrenatalPostpartumCert.NonWicTotalPctColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ComPrenatalPostpartumCertRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ComPrenatalPostpartumCertRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ComPrenatalPostpartumCertRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ComPrenatalPostpartumCertRow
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
