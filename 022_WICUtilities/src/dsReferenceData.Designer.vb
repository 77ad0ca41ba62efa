Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsReferenceData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsReferenceData
    Inherits Global.System.Data.DataSet
    
    Private tableSTATEBUSINESSRULES As STATEBUSINESSRULESDataTable
    
    Private tableAGECATEGORY As AGECATEGORYDataTable
    
    Private tableRISKFACTORREFERENCE As RISKFACTORREFERENCEDataTable
    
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
            If (Not (ds.Tables("STATEBUSINESSRULES")) Is Nothing) Then
                MyBase.Tables.Add(New STATEBUSINESSRULESDataTable(ds.Tables("STATEBUSINESSRULES")))
            End If
            If (Not (ds.Tables("AGECATEGORY")) Is Nothing) Then
                MyBase.Tables.Add(New AGECATEGORYDataTable(ds.Tables("AGECATEGORY")))
            End If
            If (Not (ds.Tables("RISKFACTORREFERENCE")) Is Nothing) Then
                MyBase.Tables.Add(New RISKFACTORREFERENCEDataTable(ds.Tables("RISKFACTORREFERENCE")))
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
    Public ReadOnly Property STATEBUSINESSRULES() As STATEBUSINESSRULESDataTable
        Get
            Return Me.tableSTATEBUSINESSRULES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AGECATEGORY() As AGECATEGORYDataTable
        Get
            Return Me.tableAGECATEGORY
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RISKFACTORREFERENCE() As RISKFACTORREFERENCEDataTable
        Get
            Return Me.tableRISKFACTORREFERENCE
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
        Dim cln As dsReferenceData = CType(MyBase.Clone,dsReferenceData)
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
            If (Not (ds.Tables("STATEBUSINESSRULES")) Is Nothing) Then
                MyBase.Tables.Add(New STATEBUSINESSRULESDataTable(ds.Tables("STATEBUSINESSRULES")))
            End If
            If (Not (ds.Tables("AGECATEGORY")) Is Nothing) Then
                MyBase.Tables.Add(New AGECATEGORYDataTable(ds.Tables("AGECATEGORY")))
            End If
            If (Not (ds.Tables("RISKFACTORREFERENCE")) Is Nothing) Then
                MyBase.Tables.Add(New RISKFACTORREFERENCEDataTable(ds.Tables("RISKFACTORREFERENCE")))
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
        Me.tableSTATEBUSINESSRULES = CType(MyBase.Tables("STATEBUSINESSRULES"),STATEBUSINESSRULESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSTATEBUSINESSRULES) Is Nothing) Then
                Me.tableSTATEBUSINESSRULES.InitVars
            End If
        End If
        Me.tableAGECATEGORY = CType(MyBase.Tables("AGECATEGORY"),AGECATEGORYDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAGECATEGORY) Is Nothing) Then
                Me.tableAGECATEGORY.InitVars
            End If
        End If
        Me.tableRISKFACTORREFERENCE = CType(MyBase.Tables("RISKFACTORREFERENCE"),RISKFACTORREFERENCEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRISKFACTORREFERENCE) Is Nothing) Then
                Me.tableRISKFACTORREFERENCE.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsReferenceData"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsReferenceData.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSTATEBUSINESSRULES = New STATEBUSINESSRULESDataTable()
        MyBase.Tables.Add(Me.tableSTATEBUSINESSRULES)
        Me.tableAGECATEGORY = New AGECATEGORYDataTable()
        MyBase.Tables.Add(Me.tableAGECATEGORY)
        Me.tableRISKFACTORREFERENCE = New RISKFACTORREFERENCEDataTable()
        MyBase.Tables.Add(Me.tableRISKFACTORREFERENCE)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSTATEBUSINESSRULES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAGECATEGORY() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRISKFACTORREFERENCE() As Boolean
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
        Dim ds As dsReferenceData = New dsReferenceData()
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
    
    Public Delegate Sub STATEBUSINESSRULESRowChangeEventHandler(ByVal sender As Object, ByVal e As STATEBUSINESSRULESRowChangeEvent)
    
    Public Delegate Sub AGECATEGORYRowChangeEventHandler(ByVal sender As Object, ByVal e As AGECATEGORYRowChangeEvent)
    
    Public Delegate Sub RISKFACTORREFERENCERowChangeEventHandler(ByVal sender As Object, ByVal e As RISKFACTORREFERENCERowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class STATEBUSINESSRULESDataTable
        Inherits Global.System.Data.TypedTableBase(Of STATEBUSINESSRULESRow)
        
        Private columnCATEGORYID As Global.System.Data.DataColumn
        
        Private columnVALUE As Global.System.Data.DataColumn
        
        Private columnDESCRIPTION As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "STATEBUSINESSRULES"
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
        Public ReadOnly Property CATEGORYIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCATEGORYID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALUE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPTION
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As STATEBUSINESSRULESRow
            Get
                Return CType(Me.Rows(index),STATEBUSINESSRULESRow)
            End Get
        End Property
        
        Public Event STATEBUSINESSRULESRowChanging As STATEBUSINESSRULESRowChangeEventHandler
        
        Public Event STATEBUSINESSRULESRowChanged As STATEBUSINESSRULESRowChangeEventHandler
        
        Public Event STATEBUSINESSRULESRowDeleting As STATEBUSINESSRULESRowChangeEventHandler
        
        Public Event STATEBUSINESSRULESRowDeleted As STATEBUSINESSRULESRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSTATEBUSINESSRULESRow(ByVal row As STATEBUSINESSRULESRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSTATEBUSINESSRULESRow(ByVal CATEGORYID As String, ByVal VALUE As String, ByVal DESCRIPTION As String) As STATEBUSINESSRULESRow
            Dim rowSTATEBUSINESSRULESRow As STATEBUSINESSRULESRow = CType(Me.NewRow,STATEBUSINESSRULESRow)
            Dim columnValuesArray() As Object = New Object() {CATEGORYID, VALUE, DESCRIPTION}
            rowSTATEBUSINESSRULESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSTATEBUSINESSRULESRow)
            Return rowSTATEBUSINESSRULESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByCATEGORYID(ByVal CATEGORYID As String) As STATEBUSINESSRULESRow
            Return CType(Me.Rows.Find(New Object() {CATEGORYID}),STATEBUSINESSRULESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As STATEBUSINESSRULESDataTable = CType(MyBase.Clone,STATEBUSINESSRULESDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New STATEBUSINESSRULESDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCATEGORYID = MyBase.Columns("CATEGORYID")
            Me.columnVALUE = MyBase.Columns("VALUE")
            Me.columnDESCRIPTION = MyBase.Columns("DESCRIPTION")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCATEGORYID = New Global.System.Data.DataColumn("CATEGORYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCATEGORYID)
            Me.columnVALUE = New Global.System.Data.DataColumn("VALUE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALUE)
            Me.columnDESCRIPTION = New Global.System.Data.DataColumn("DESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPTION)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsReferenceDataKey1", New Global.System.Data.DataColumn() {Me.columnCATEGORYID}, true))
            Me.columnCATEGORYID.AllowDBNull = false
            Me.columnCATEGORYID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSTATEBUSINESSRULESRow() As STATEBUSINESSRULESRow
            Return CType(Me.NewRow,STATEBUSINESSRULESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New STATEBUSINESSRULESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(STATEBUSINESSRULESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent STATEBUSINESSRULESRowChanged(Me, New STATEBUSINESSRULESRowChangeEvent(CType(e.Row,STATEBUSINESSRULESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent STATEBUSINESSRULESRowChanging(Me, New STATEBUSINESSRULESRowChangeEvent(CType(e.Row,STATEBUSINESSRULESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent STATEBUSINESSRULESRowDeleted(Me, New STATEBUSINESSRULESRowChangeEvent(CType(e.Row,STATEBUSINESSRULESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent STATEBUSINESSRULESRowDeleting(Me, New STATEBUSINESSRULESRowChangeEvent(CType(e.Row,STATEBUSINESSRULESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSTATEBUSINESSRULESRow(ByVal row As STATEBUSINESSRULESRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsReferenceData = New dsReferenceData()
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
            attribute2.FixedValue = "STATEBUSINESSRULESDataTable"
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
    Public Class AGECATEGORYDataTable
        Inherits Global.System.Data.TypedTableBase(Of AGECATEGORYRow)
        
        Private columnAGECATEGORYID As Global.System.Data.DataColumn
        
        Private columnWICSTATUS As Global.System.Data.DataColumn
        
        Private columnDESCRIPTION As Global.System.Data.DataColumn
        
        Private columnAGEMETHOD As Global.System.Data.DataColumn
        
        Private columnMINAGE As Global.System.Data.DataColumn
        
        Private columnMAXAGE As Global.System.Data.DataColumn
        
        Private columnSORTVALUE As Global.System.Data.DataColumn
        
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnCREATEDTTM As Global.System.Data.DataColumn
        
        Private columnMODIFYUSERID As Global.System.Data.DataColumn
        
        Private columnMODIFYDTTM As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AGECATEGORY"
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
        Public ReadOnly Property AGECATEGORYIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGECATEGORYID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WICSTATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICSTATUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGEMETHODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGEMETHOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MINAGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMINAGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAXAGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAXAGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SORTVALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSORTVALUE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As AGECATEGORYRow
            Get
                Return CType(Me.Rows(index),AGECATEGORYRow)
            End Get
        End Property
        
        Public Event AGECATEGORYRowChanging As AGECATEGORYRowChangeEventHandler
        
        Public Event AGECATEGORYRowChanged As AGECATEGORYRowChangeEventHandler
        
        Public Event AGECATEGORYRowDeleting As AGECATEGORYRowChangeEventHandler
        
        Public Event AGECATEGORYRowDeleted As AGECATEGORYRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAGECATEGORYRow(ByVal row As AGECATEGORYRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAGECATEGORYRow(ByVal AGECATEGORYID As String, ByVal WICSTATUS As String, ByVal DESCRIPTION As String, ByVal AGEMETHOD As String, ByVal MINAGE As Decimal, ByVal MAXAGE As Decimal, ByVal SORTVALUE As Decimal, ByVal CREATEUSERID As String, ByVal CREATEDTTM As Date, ByVal MODIFYUSERID As String, ByVal MODIFYDTTM As Date) As AGECATEGORYRow
            Dim rowAGECATEGORYRow As AGECATEGORYRow = CType(Me.NewRow,AGECATEGORYRow)
            Dim columnValuesArray() As Object = New Object() {AGECATEGORYID, WICSTATUS, DESCRIPTION, AGEMETHOD, MINAGE, MAXAGE, SORTVALUE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM}
            rowAGECATEGORYRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAGECATEGORYRow)
            Return rowAGECATEGORYRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByAGECATEGORYIDWICSTATUS(ByVal AGECATEGORYID As String, ByVal WICSTATUS As String) As AGECATEGORYRow
            Return CType(Me.Rows.Find(New Object() {AGECATEGORYID, WICSTATUS}),AGECATEGORYRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AGECATEGORYDataTable = CType(MyBase.Clone,AGECATEGORYDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AGECATEGORYDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAGECATEGORYID = MyBase.Columns("AGECATEGORYID")
            Me.columnWICSTATUS = MyBase.Columns("WICSTATUS")
            Me.columnDESCRIPTION = MyBase.Columns("DESCRIPTION")
            Me.columnAGEMETHOD = MyBase.Columns("AGEMETHOD")
            Me.columnMINAGE = MyBase.Columns("MINAGE")
            Me.columnMAXAGE = MyBase.Columns("MAXAGE")
            Me.columnSORTVALUE = MyBase.Columns("SORTVALUE")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAGECATEGORYID = New Global.System.Data.DataColumn("AGECATEGORYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGECATEGORYID)
            Me.columnWICSTATUS = New Global.System.Data.DataColumn("WICSTATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICSTATUS)
            Me.columnDESCRIPTION = New Global.System.Data.DataColumn("DESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPTION)
            Me.columnAGEMETHOD = New Global.System.Data.DataColumn("AGEMETHOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGEMETHOD)
            Me.columnMINAGE = New Global.System.Data.DataColumn("MINAGE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMINAGE)
            Me.columnMAXAGE = New Global.System.Data.DataColumn("MAXAGE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAXAGE)
            Me.columnSORTVALUE = New Global.System.Data.DataColumn("SORTVALUE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSORTVALUE)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsReferenceDataKey2", New Global.System.Data.DataColumn() {Me.columnAGECATEGORYID, Me.columnWICSTATUS}, true))
            Me.columnAGECATEGORYID.AllowDBNull = false
            Me.columnWICSTATUS.AllowDBNull = false
            Me.columnDESCRIPTION.AllowDBNull = false
            Me.columnAGEMETHOD.AllowDBNull = false
            Me.columnMINAGE.AllowDBNull = false
            Me.columnMAXAGE.AllowDBNull = false
            Me.columnSORTVALUE.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAGECATEGORYRow() As AGECATEGORYRow
            Return CType(Me.NewRow,AGECATEGORYRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AGECATEGORYRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AGECATEGORYRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AGECATEGORYRowChanged(Me, New AGECATEGORYRowChangeEvent(CType(e.Row,AGECATEGORYRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AGECATEGORYRowChanging(Me, New AGECATEGORYRowChangeEvent(CType(e.Row,AGECATEGORYRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AGECATEGORYRowDeleted(Me, New AGECATEGORYRowChangeEvent(CType(e.Row,AGECATEGORYRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AGECATEGORYRowDeleting(Me, New AGECATEGORYRowChangeEvent(CType(e.Row,AGECATEGORYRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAGECATEGORYRow(ByVal row As AGECATEGORYRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsReferenceData = New dsReferenceData()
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
            attribute2.FixedValue = "AGECATEGORYDataTable"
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
    Public Class RISKFACTORREFERENCEDataTable
        Inherits Global.System.Data.TypedTableBase(Of RISKFACTORREFERENCERow)
        
        Private columnRISKFACTORID As Global.System.Data.DataColumn
        
        Private columnWICSTATUS As Global.System.Data.DataColumn
        
        Private columnAGECATEGORYID As Global.System.Data.DataColumn
        
        Private columnPRIORITY As Global.System.Data.DataColumn
        
        Private columnHIGHRISK As Global.System.Data.DataColumn
        
        Private columnDESCRIPTION As Global.System.Data.DataColumn
        
        Private columnASSIGNMENTMETHOD As Global.System.Data.DataColumn
        
        Private columnDFPPRIORITY As Global.System.Data.DataColumn
        
        Private columnFOODPACKAGEID As Global.System.Data.DataColumn
        
        Private columnDEFAULTASSESSMENT As Global.System.Data.DataColumn
        
        Private columnDEFAULTPLAN As Global.System.Data.DataColumn
        
        Private columnEFFECTIVEDATE As Global.System.Data.DataColumn
        
        Private columnEXPIRATIONDATE As Global.System.Data.DataColumn
        
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnCREATEDTTM As Global.System.Data.DataColumn
        
        Private columnMODIFYUSERID As Global.System.Data.DataColumn
        
        Private columnMODIFYDTTM As Global.System.Data.DataColumn
        
        Private columnTHRESHOLDID As Global.System.Data.DataColumn
        
        Private columnAMOUNTBREASTFEEDING As Global.System.Data.DataColumn
        
        Private columnASSIGNMENTRESTRICTION As Global.System.Data.DataColumn
        
        Private columnAmountBreastfeeding2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RISKFACTORREFERENCE"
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
        Public ReadOnly Property RISKFACTORIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRISKFACTORID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WICSTATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICSTATUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGECATEGORYIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGECATEGORYID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PRIORITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIORITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HIGHRISKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHIGHRISK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSIGNMENTMETHODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSIGNMENTMETHOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DFPPRIORITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDFPPRIORITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODPACKAGEIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODPACKAGEID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEFAULTASSESSMENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEFAULTASSESSMENT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEFAULTPLANColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEFAULTPLAN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EFFECTIVEDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEFFECTIVEDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EXPIRATIONDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEXPIRATIONDATE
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property THRESHOLDIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTHRESHOLDID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AMOUNTBREASTFEEDINGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAMOUNTBREASTFEEDING
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSIGNMENTRESTRICTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSIGNMENTRESTRICTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmountBreastfeeding2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmountBreastfeeding2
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RISKFACTORREFERENCERow
            Get
                Return CType(Me.Rows(index),RISKFACTORREFERENCERow)
            End Get
        End Property
        
        Public Event RISKFACTORREFERENCERowChanging As RISKFACTORREFERENCERowChangeEventHandler
        
        Public Event RISKFACTORREFERENCERowChanged As RISKFACTORREFERENCERowChangeEventHandler
        
        Public Event RISKFACTORREFERENCERowDeleting As RISKFACTORREFERENCERowChangeEventHandler
        
        Public Event RISKFACTORREFERENCERowDeleted As RISKFACTORREFERENCERowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRISKFACTORREFERENCERow(ByVal row As RISKFACTORREFERENCERow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRISKFACTORREFERENCERow(ByVal RISKFACTORID As String, ByVal WICSTATUS As String, ByVal AGECATEGORYID As String, ByVal PRIORITY As String, ByVal HIGHRISK As String, ByVal DESCRIPTION As String, ByVal ASSIGNMENTMETHOD As String, ByVal DFPPRIORITY As String, ByVal FOODPACKAGEID As Decimal, ByVal DEFAULTASSESSMENT As String, ByVal DEFAULTPLAN As String, ByVal EFFECTIVEDATE As Date, ByVal EXPIRATIONDATE As Date, ByVal CREATEUSERID As String, ByVal CREATEDTTM As Date, ByVal MODIFYUSERID As String, ByVal MODIFYDTTM As Date, ByVal THRESHOLDID As Decimal, ByVal AMOUNTBREASTFEEDING As String, ByVal ASSIGNMENTRESTRICTION As String, ByVal AmountBreastfeeding2 As String) As RISKFACTORREFERENCERow
            Dim rowRISKFACTORREFERENCERow As RISKFACTORREFERENCERow = CType(Me.NewRow,RISKFACTORREFERENCERow)
            Dim columnValuesArray() As Object = New Object() {RISKFACTORID, WICSTATUS, AGECATEGORYID, PRIORITY, HIGHRISK, DESCRIPTION, ASSIGNMENTMETHOD, DFPPRIORITY, FOODPACKAGEID, DEFAULTASSESSMENT, DEFAULTPLAN, EFFECTIVEDATE, EXPIRATIONDATE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, THRESHOLDID, AMOUNTBREASTFEEDING, ASSIGNMENTRESTRICTION, AmountBreastfeeding2}
            rowRISKFACTORREFERENCERow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRISKFACTORREFERENCERow)
            Return rowRISKFACTORREFERENCERow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByRISKFACTORIDWICSTATUSAGECATEGORYIDAMOUNTBREASTFEEDINGAmountBreastfeeding2(ByVal RISKFACTORID As String, ByVal WICSTATUS As String, ByVal AGECATEGORYID As String, ByVal AMOUNTBREASTFEEDING As String, ByVal AmountBreastfeeding2 As String) As RISKFACTORREFERENCERow
            Return CType(Me.Rows.Find(New Object() {RISKFACTORID, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2}),RISKFACTORREFERENCERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RISKFACTORREFERENCEDataTable = CType(MyBase.Clone,RISKFACTORREFERENCEDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RISKFACTORREFERENCEDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnRISKFACTORID = MyBase.Columns("RISKFACTORID")
            Me.columnWICSTATUS = MyBase.Columns("WICSTATUS")
            Me.columnAGECATEGORYID = MyBase.Columns("AGECATEGORYID")
            Me.columnPRIORITY = MyBase.Columns("PRIORITY")
            Me.columnHIGHRISK = MyBase.Columns("HIGHRISK")
            Me.columnDESCRIPTION = MyBase.Columns("DESCRIPTION")
            Me.columnASSIGNMENTMETHOD = MyBase.Columns("ASSIGNMENTMETHOD")
            Me.columnDFPPRIORITY = MyBase.Columns("DFPPRIORITY")
            Me.columnFOODPACKAGEID = MyBase.Columns("FOODPACKAGEID")
            Me.columnDEFAULTASSESSMENT = MyBase.Columns("DEFAULTASSESSMENT")
            Me.columnDEFAULTPLAN = MyBase.Columns("DEFAULTPLAN")
            Me.columnEFFECTIVEDATE = MyBase.Columns("EFFECTIVEDATE")
            Me.columnEXPIRATIONDATE = MyBase.Columns("EXPIRATIONDATE")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
            Me.columnTHRESHOLDID = MyBase.Columns("THRESHOLDID")
            Me.columnAMOUNTBREASTFEEDING = MyBase.Columns("AMOUNTBREASTFEEDING")
            Me.columnASSIGNMENTRESTRICTION = MyBase.Columns("ASSIGNMENTRESTRICTION")
            Me.columnAmountBreastfeeding2 = MyBase.Columns("AmountBreastfeeding2")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnRISKFACTORID = New Global.System.Data.DataColumn("RISKFACTORID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRISKFACTORID)
            Me.columnWICSTATUS = New Global.System.Data.DataColumn("WICSTATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICSTATUS)
            Me.columnAGECATEGORYID = New Global.System.Data.DataColumn("AGECATEGORYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGECATEGORYID)
            Me.columnPRIORITY = New Global.System.Data.DataColumn("PRIORITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIORITY)
            Me.columnHIGHRISK = New Global.System.Data.DataColumn("HIGHRISK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHIGHRISK)
            Me.columnDESCRIPTION = New Global.System.Data.DataColumn("DESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPTION)
            Me.columnASSIGNMENTMETHOD = New Global.System.Data.DataColumn("ASSIGNMENTMETHOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSIGNMENTMETHOD)
            Me.columnDFPPRIORITY = New Global.System.Data.DataColumn("DFPPRIORITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDFPPRIORITY)
            Me.columnFOODPACKAGEID = New Global.System.Data.DataColumn("FOODPACKAGEID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODPACKAGEID)
            Me.columnDEFAULTASSESSMENT = New Global.System.Data.DataColumn("DEFAULTASSESSMENT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEFAULTASSESSMENT)
            Me.columnDEFAULTPLAN = New Global.System.Data.DataColumn("DEFAULTPLAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEFAULTPLAN)
            Me.columnEFFECTIVEDATE = New Global.System.Data.DataColumn("EFFECTIVEDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEFFECTIVEDATE)
            Me.columnEXPIRATIONDATE = New Global.System.Data.DataColumn("EXPIRATIONDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEXPIRATIONDATE)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.columnTHRESHOLDID = New Global.System.Data.DataColumn("THRESHOLDID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTHRESHOLDID)
            Me.columnAMOUNTBREASTFEEDING = New Global.System.Data.DataColumn("AMOUNTBREASTFEEDING", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAMOUNTBREASTFEEDING)
            Me.columnASSIGNMENTRESTRICTION = New Global.System.Data.DataColumn("ASSIGNMENTRESTRICTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSIGNMENTRESTRICTION)
            Me.columnAmountBreastfeeding2 = New Global.System.Data.DataColumn("AmountBreastfeeding2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountBreastfeeding2)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnRISKFACTORID, Me.columnWICSTATUS, Me.columnAGECATEGORYID, Me.columnAMOUNTBREASTFEEDING, Me.columnAmountBreastfeeding2}, true))
            Me.columnRISKFACTORID.AllowDBNull = false
            Me.columnRISKFACTORID.MaxLength = 6
            Me.columnWICSTATUS.AllowDBNull = false
            Me.columnWICSTATUS.MaxLength = 1
            Me.columnAGECATEGORYID.AllowDBNull = false
            Me.columnAGECATEGORYID.MaxLength = 1
            Me.columnPRIORITY.MaxLength = 1
            Me.columnHIGHRISK.AllowDBNull = false
            Me.columnHIGHRISK.MaxLength = 1
            Me.columnDESCRIPTION.MaxLength = 60
            Me.columnASSIGNMENTMETHOD.AllowDBNull = false
            Me.columnASSIGNMENTMETHOD.MaxLength = 1
            Me.columnDFPPRIORITY.MaxLength = 1
            Me.columnDEFAULTASSESSMENT.MaxLength = 4000
            Me.columnDEFAULTPLAN.MaxLength = 4000
            Me.columnCREATEUSERID.MaxLength = 20
            Me.columnMODIFYUSERID.MaxLength = 20
            Me.columnAMOUNTBREASTFEEDING.AllowDBNull = false
            Me.columnAMOUNTBREASTFEEDING.MaxLength = 1
            Me.columnASSIGNMENTRESTRICTION.MaxLength = 1
            Me.columnAmountBreastfeeding2.AllowDBNull = false
            Me.columnAmountBreastfeeding2.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRISKFACTORREFERENCERow() As RISKFACTORREFERENCERow
            Return CType(Me.NewRow,RISKFACTORREFERENCERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RISKFACTORREFERENCERow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RISKFACTORREFERENCERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RISKFACTORREFERENCERowChanged(Me, New RISKFACTORREFERENCERowChangeEvent(CType(e.Row,RISKFACTORREFERENCERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RISKFACTORREFERENCERowChanging(Me, New RISKFACTORREFERENCERowChangeEvent(CType(e.Row,RISKFACTORREFERENCERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RISKFACTORREFERENCERowDeleted(Me, New RISKFACTORREFERENCERowChangeEvent(CType(e.Row,RISKFACTORREFERENCERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RISKFACTORREFERENCERowDeleting(Me, New RISKFACTORREFERENCERowChangeEvent(CType(e.Row,RISKFACTORREFERENCERow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRISKFACTORREFERENCERow(ByVal row As RISKFACTORREFERENCERow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsReferenceData = New dsReferenceData()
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
            attribute2.FixedValue = "RISKFACTORREFERENCEDataTable"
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
    Public Class STATEBUSINESSRULESRow
        Inherits Global.System.Data.DataRow
        
        Private tableSTATEBUSINESSRULES As STATEBUSINESSRULESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSTATEBUSINESSRULES = CType(Me.Table,STATEBUSINESSRULESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CATEGORYID() As String
            Get
                Return CType(Me(Me.tableSTATEBUSINESSRULES.CATEGORYIDColumn),String)
            End Get
            Set
                Me(Me.tableSTATEBUSINESSRULES.CATEGORYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTATEBUSINESSRULES.VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VALUE' in table 'STATEBUSINESSRULES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTATEBUSINESSRULES.VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableSTATEBUSINESSRULES.DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESCRIPTION' in table 'STATEBUSINESSRULES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSTATEBUSINESSRULES.DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVALUENull() As Boolean
            Return Me.IsNull(Me.tableSTATEBUSINESSRULES.VALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVALUENull()
            Me(Me.tableSTATEBUSINESSRULES.VALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableSTATEBUSINESSRULES.DESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDESCRIPTIONNull()
            Me(Me.tableSTATEBUSINESSRULES.DESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AGECATEGORYRow
        Inherits Global.System.Data.DataRow
        
        Private tableAGECATEGORY As AGECATEGORYDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAGECATEGORY = CType(Me.Table,AGECATEGORYDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGECATEGORYID() As String
            Get
                Return CType(Me(Me.tableAGECATEGORY.AGECATEGORYIDColumn),String)
            End Get
            Set
                Me(Me.tableAGECATEGORY.AGECATEGORYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICSTATUS() As String
            Get
                Return CType(Me(Me.tableAGECATEGORY.WICSTATUSColumn),String)
            End Get
            Set
                Me(Me.tableAGECATEGORY.WICSTATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCRIPTION() As String
            Get
                Return CType(Me(Me.tableAGECATEGORY.DESCRIPTIONColumn),String)
            End Get
            Set
                Me(Me.tableAGECATEGORY.DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGEMETHOD() As String
            Get
                Return CType(Me(Me.tableAGECATEGORY.AGEMETHODColumn),String)
            End Get
            Set
                Me(Me.tableAGECATEGORY.AGEMETHODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MINAGE() As Decimal
            Get
                Return CType(Me(Me.tableAGECATEGORY.MINAGEColumn),Decimal)
            End Get
            Set
                Me(Me.tableAGECATEGORY.MINAGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAXAGE() As Decimal
            Get
                Return CType(Me(Me.tableAGECATEGORY.MAXAGEColumn),Decimal)
            End Get
            Set
                Me(Me.tableAGECATEGORY.MAXAGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SORTVALUE() As Decimal
            Get
                Return CType(Me(Me.tableAGECATEGORY.SORTVALUEColumn),Decimal)
            End Get
            Set
                Me(Me.tableAGECATEGORY.SORTVALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableAGECATEGORY.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'AGECATEGORY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAGECATEGORY.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAGECATEGORY.CREATEDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'AGECATEGORY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAGECATEGORY.CREATEDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableAGECATEGORY.MODIFYUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'AGECATEGORY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAGECATEGORY.MODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAGECATEGORY.MODIFYDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'AGECATEGORY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAGECATEGORY.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableAGECATEGORY.CREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tableAGECATEGORY.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tableAGECATEGORY.CREATEDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tableAGECATEGORY.CREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableAGECATEGORY.MODIFYUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tableAGECATEGORY.MODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tableAGECATEGORY.MODIFYDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tableAGECATEGORY.MODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RISKFACTORREFERENCERow
        Inherits Global.System.Data.DataRow
        
        Private tableRISKFACTORREFERENCE As RISKFACTORREFERENCEDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRISKFACTORREFERENCE = CType(Me.Table,RISKFACTORREFERENCEDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RISKFACTORID() As String
            Get
                Return CType(Me(Me.tableRISKFACTORREFERENCE.RISKFACTORIDColumn),String)
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.RISKFACTORIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICSTATUS() As String
            Get
                Return CType(Me(Me.tableRISKFACTORREFERENCE.WICSTATUSColumn),String)
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.WICSTATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGECATEGORYID() As String
            Get
                Return CType(Me(Me.tableRISKFACTORREFERENCE.AGECATEGORYIDColumn),String)
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.AGECATEGORYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PRIORITY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.PRIORITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PRIORITY' in table 'RISKFACTORREFERENCE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.PRIORITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HIGHRISK() As String
            Get
                Return CType(Me(Me.tableRISKFACTORREFERENCE.HIGHRISKColumn),String)
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.HIGHRISKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESCRIPTION' in table 'RISKFACTORREFERENCE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSIGNMENTMETHOD() As String
            Get
                Return CType(Me(Me.tableRISKFACTORREFERENCE.ASSIGNMENTMETHODColumn),String)
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.ASSIGNMENTMETHODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DFPPRIORITY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.DFPPRIORITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DFPPRIORITY' in table 'RISKFACTORREFERENCE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.DFPPRIORITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODPACKAGEID() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.FOODPACKAGEIDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOODPACKAGEID' in table 'RISKFACTORREFERENCE' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.FOODPACKAGEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEFAULTASSESSMENT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.DEFAULTASSESSMENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEFAULTASSESSMENT' in table 'RISKFACTORREFERENCE' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.DEFAULTASSESSMENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEFAULTPLAN() As String
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.DEFAULTPLANColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEFAULTPLAN' in table 'RISKFACTORREFERENCE' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.DEFAULTPLANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EFFECTIVEDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.EFFECTIVEDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EFFECTIVEDATE' in table 'RISKFACTORREFERENCE' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.EFFECTIVEDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EXPIRATIONDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.EXPIRATIONDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EXPIRATIONDATE' in table 'RISKFACTORREFERENCE' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.EXPIRATIONDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'RISKFACTORREFERENCE' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.CREATEDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'RISKFACTORREFERENCE' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.CREATEDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.MODIFYUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'RISKFACTORREFERENCE' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.MODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.MODIFYDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'RISKFACTORREFERENCE' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property THRESHOLDID() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.THRESHOLDIDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'THRESHOLDID' in table 'RISKFACTORREFERENCE' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.THRESHOLDIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AMOUNTBREASTFEEDING() As String
            Get
                Return CType(Me(Me.tableRISKFACTORREFERENCE.AMOUNTBREASTFEEDINGColumn),String)
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.AMOUNTBREASTFEEDINGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSIGNMENTRESTRICTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRISKFACTORREFERENCE.ASSIGNMENTRESTRICTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSIGNMENTRESTRICTION' in table 'RISKFACTORREFERENCE' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.ASSIGNMENTRESTRICTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AmountBreastfeeding2() As String
            Get
                Return CType(Me(Me.tableRISKFACTORREFERENCE.AmountBreastfeeding2Column),String)
            End Get
            Set
                Me(Me.tableRISKFACTORREFERENCE.AmountBreastfeeding2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPRIORITYNull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.PRIORITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPRIORITYNull()
            Me(Me.tableRISKFACTORREFERENCE.PRIORITYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.DESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDESCRIPTIONNull()
            Me(Me.tableRISKFACTORREFERENCE.DESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDFPPRIORITYNull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.DFPPRIORITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDFPPRIORITYNull()
            Me(Me.tableRISKFACTORREFERENCE.DFPPRIORITYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOODPACKAGEIDNull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.FOODPACKAGEIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOODPACKAGEIDNull()
            Me(Me.tableRISKFACTORREFERENCE.FOODPACKAGEIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEFAULTASSESSMENTNull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.DEFAULTASSESSMENTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEFAULTASSESSMENTNull()
            Me(Me.tableRISKFACTORREFERENCE.DEFAULTASSESSMENTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEFAULTPLANNull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.DEFAULTPLANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEFAULTPLANNull()
            Me(Me.tableRISKFACTORREFERENCE.DEFAULTPLANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEFFECTIVEDATENull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.EFFECTIVEDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEFFECTIVEDATENull()
            Me(Me.tableRISKFACTORREFERENCE.EFFECTIVEDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEXPIRATIONDATENull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.EXPIRATIONDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEXPIRATIONDATENull()
            Me(Me.tableRISKFACTORREFERENCE.EXPIRATIONDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.CREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tableRISKFACTORREFERENCE.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.CREATEDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tableRISKFACTORREFERENCE.CREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.MODIFYUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tableRISKFACTORREFERENCE.MODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.MODIFYDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tableRISKFACTORREFERENCE.MODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTHRESHOLDIDNull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.THRESHOLDIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTHRESHOLDIDNull()
            Me(Me.tableRISKFACTORREFERENCE.THRESHOLDIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSIGNMENTRESTRICTIONNull() As Boolean
            Return Me.IsNull(Me.tableRISKFACTORREFERENCE.ASSIGNMENTRESTRICTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSIGNMENTRESTRICTIONNull()
            Me(Me.tableRISKFACTORREFERENCE.ASSIGNMENTRESTRICTIONColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class STATEBUSINESSRULESRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As STATEBUSINESSRULESRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As STATEBUSINESSRULESRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As STATEBUSINESSRULESRow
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
    Public Class AGECATEGORYRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As AGECATEGORYRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AGECATEGORYRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AGECATEGORYRow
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
    Public Class RISKFACTORREFERENCERowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As RISKFACTORREFERENCERow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As RISKFACTORREFERENCERow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As RISKFACTORREFERENCERow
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
