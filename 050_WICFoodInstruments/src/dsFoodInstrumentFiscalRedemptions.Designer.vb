'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsFoodInstrumentFiscalRedemptions"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsFoodInstrumentFiscalRedemptions
    Inherits Global.System.Data.DataSet
    
    Private tableChecks_TTX As Checks_TTXDataTable
    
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
            If (Not (ds.Tables("Checks_TTX")) Is Nothing) Then
                MyBase.Tables.Add(New Checks_TTXDataTable(ds.Tables("Checks_TTX")))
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
    Public ReadOnly Property Checks_TTX() As Checks_TTXDataTable
        Get
            Return Me.tableChecks_TTX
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
        Dim cln As dsFoodInstrumentFiscalRedemptions = CType(MyBase.Clone,dsFoodInstrumentFiscalRedemptions)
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
            If (Not (ds.Tables("Checks_TTX")) Is Nothing) Then
                MyBase.Tables.Add(New Checks_TTXDataTable(ds.Tables("Checks_TTX")))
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
        Me.tableChecks_TTX = CType(MyBase.Tables("Checks_TTX"),Checks_TTXDataTable)
        If (initTable = true) Then
            If (Not (Me.tableChecks_TTX) Is Nothing) Then
                Me.tableChecks_TTX.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsFoodInstrumentFiscalRedemptions"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsFoodInstrumentFiscalRedemptions.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableChecks_TTX = New Checks_TTXDataTable()
        MyBase.Tables.Add(Me.tableChecks_TTX)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeChecks_TTX() As Boolean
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
        Dim ds As dsFoodInstrumentFiscalRedemptions = New dsFoodInstrumentFiscalRedemptions()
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
    
    Public Delegate Sub Checks_TTXRowChangeEventHandler(ByVal sender As Object, ByVal e As Checks_TTXRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Checks_TTXDataTable
        Inherits Global.System.Data.TypedTableBase(Of Checks_TTXRow)
        
        Private columnFiscalYear As Global.System.Data.DataColumn
        
        Private columnFiscalQuarter As Global.System.Data.DataColumn
        
        Private columnFiscalMonth As Global.System.Data.DataColumn
        
        Private columnGranteeId As Global.System.Data.DataColumn
        
        Private columnGranteeName As Global.System.Data.DataColumn
        
        Private columnAgencyId As Global.System.Data.DataColumn
        
        Private columnAgencyName As Global.System.Data.DataColumn
        
        Private columnServiceSiteId As Global.System.Data.DataColumn
        
        Private columnServiceSiteName As Global.System.Data.DataColumn
        
        Private columnStateWicId As Global.System.Data.DataColumn
        
        Private columnSerialNumber As Global.System.Data.DataColumn
        
        Private columnPaidDate As Global.System.Data.DataColumn
        
        Private columnPaidAmount As Global.System.Data.DataColumn
        
        Private columnWicStatus As Global.System.Data.DataColumn
        
        Private columnWicStatusDescription As Global.System.Data.DataColumn
        
        Private columnPriority As Global.System.Data.DataColumn
        
        Private columnParticipationDate As Global.System.Data.DataColumn
        
        Private columnFirstDateToUse As Global.System.Data.DataColumn
        
        Private columnLastDateToUse As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Checks_TTX"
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
        Public ReadOnly Property FiscalYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFiscalYear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FiscalQuarterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFiscalQuarter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FiscalMonthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFiscalMonth
            End Get
        End Property
        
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
        Public ReadOnly Property ServiceSiteIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSiteId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServiceSiteNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSiteName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWicId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SerialNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerialNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaidDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaidDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaidAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaidAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicStatusDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicStatusDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PriorityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPriority
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParticipationDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParticipationDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstDateToUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstDateToUse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastDateToUseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastDateToUse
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Checks_TTXRow
            Get
                Return CType(Me.Rows(index),Checks_TTXRow)
            End Get
        End Property
        
        Public Event Checks_TTXRowChanging As Checks_TTXRowChangeEventHandler
        
        Public Event Checks_TTXRowChanged As Checks_TTXRowChangeEventHandler
        
        Public Event Checks_TTXRowDeleting As Checks_TTXRowChangeEventHandler
        
        Public Event Checks_TTXRowDeleted As Checks_TTXRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddChecks_TTXRow(ByVal row As Checks_TTXRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddChecks_TTXRow( _
                    ByVal FiscalYear As Integer,  _
                    ByVal FiscalQuarter As Integer,  _
                    ByVal FiscalMonth As Integer,  _
                    ByVal GranteeId As String,  _
                    ByVal GranteeName As String,  _
                    ByVal AgencyId As String,  _
                    ByVal AgencyName As String,  _
                    ByVal ServiceSiteId As String,  _
                    ByVal ServiceSiteName As String,  _
                    ByVal StateWicId As String,  _
                    ByVal SerialNumber As String,  _
                    ByVal PaidDate As Date,  _
                    ByVal PaidAmount As Decimal,  _
                    ByVal WicStatus As String,  _
                    ByVal WicStatusDescription As String,  _
                    ByVal Priority As String,  _
                    ByVal ParticipationDate As String,  _
                    ByVal FirstDateToUse As Date,  _
                    ByVal LastDateToUse As Date) As Checks_TTXRow
            Dim rowChecks_TTXRow As Checks_TTXRow = CType(Me.NewRow,Checks_TTXRow)
            Dim columnValuesArray() As Object = New Object() {FiscalYear, FiscalQuarter, FiscalMonth, GranteeId, GranteeName, AgencyId, AgencyName, ServiceSiteId, ServiceSiteName, StateWicId, SerialNumber, PaidDate, PaidAmount, WicStatus, WicStatusDescription, Priority, ParticipationDate, FirstDateToUse, LastDateToUse}
            rowChecks_TTXRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowChecks_TTXRow)
            Return rowChecks_TTXRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Checks_TTXDataTable = CType(MyBase.Clone,Checks_TTXDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Checks_TTXDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnFiscalYear = MyBase.Columns("FiscalYear")
            Me.columnFiscalQuarter = MyBase.Columns("FiscalQuarter")
            Me.columnFiscalMonth = MyBase.Columns("FiscalMonth")
            Me.columnGranteeId = MyBase.Columns("GranteeId")
            Me.columnGranteeName = MyBase.Columns("GranteeName")
            Me.columnAgencyId = MyBase.Columns("AgencyId")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnServiceSiteId = MyBase.Columns("ServiceSiteId")
            Me.columnServiceSiteName = MyBase.Columns("ServiceSiteName")
            Me.columnStateWicId = MyBase.Columns("StateWicId")
            Me.columnSerialNumber = MyBase.Columns("SerialNumber")
            Me.columnPaidDate = MyBase.Columns("PaidDate")
            Me.columnPaidAmount = MyBase.Columns("PaidAmount")
            Me.columnWicStatus = MyBase.Columns("WicStatus")
            Me.columnWicStatusDescription = MyBase.Columns("WicStatusDescription")
            Me.columnPriority = MyBase.Columns("Priority")
            Me.columnParticipationDate = MyBase.Columns("ParticipationDate")
            Me.columnFirstDateToUse = MyBase.Columns("FirstDateToUse")
            Me.columnLastDateToUse = MyBase.Columns("LastDateToUse")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnFiscalYear = New Global.System.Data.DataColumn("FiscalYear", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFiscalYear)
            Me.columnFiscalQuarter = New Global.System.Data.DataColumn("FiscalQuarter", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFiscalQuarter)
            Me.columnFiscalMonth = New Global.System.Data.DataColumn("FiscalMonth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFiscalMonth)
            Me.columnGranteeId = New Global.System.Data.DataColumn("GranteeId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGranteeId)
            Me.columnGranteeName = New Global.System.Data.DataColumn("GranteeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGranteeName)
            Me.columnAgencyId = New Global.System.Data.DataColumn("AgencyId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyId)
            Me.columnAgencyName = New Global.System.Data.DataColumn("AgencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyName)
            Me.columnServiceSiteId = New Global.System.Data.DataColumn("ServiceSiteId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSiteId)
            Me.columnServiceSiteName = New Global.System.Data.DataColumn("ServiceSiteName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSiteName)
            Me.columnStateWicId = New Global.System.Data.DataColumn("StateWicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWicId)
            Me.columnSerialNumber = New Global.System.Data.DataColumn("SerialNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialNumber)
            Me.columnPaidDate = New Global.System.Data.DataColumn("PaidDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidDate)
            Me.columnPaidAmount = New Global.System.Data.DataColumn("PaidAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidAmount)
            Me.columnWicStatus = New Global.System.Data.DataColumn("WicStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicStatus)
            Me.columnWicStatusDescription = New Global.System.Data.DataColumn("WicStatusDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicStatusDescription)
            Me.columnPriority = New Global.System.Data.DataColumn("Priority", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriority)
            Me.columnParticipationDate = New Global.System.Data.DataColumn("ParticipationDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParticipationDate)
            Me.columnFirstDateToUse = New Global.System.Data.DataColumn("FirstDateToUse", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstDateToUse)
            Me.columnLastDateToUse = New Global.System.Data.DataColumn("LastDateToUse", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastDateToUse)
            Me.columnGranteeId.MaxLength = 11
            Me.columnGranteeName.MaxLength = 50
            Me.columnAgencyId.MaxLength = 3
            Me.columnAgencyName.MaxLength = 50
            Me.columnServiceSiteId.MaxLength = 3
            Me.columnServiceSiteName.MaxLength = 50
            Me.columnStateWicId.MaxLength = 8
            Me.columnSerialNumber.MaxLength = 8
            Me.columnWicStatus.MaxLength = 1
            Me.columnWicStatusDescription.MaxLength = 20
            Me.columnPriority.MaxLength = 1
            Me.columnParticipationDate.MaxLength = 6
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewChecks_TTXRow() As Checks_TTXRow
            Return CType(Me.NewRow,Checks_TTXRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Checks_TTXRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Checks_TTXRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Checks_TTXRowChanged(Me, New Checks_TTXRowChangeEvent(CType(e.Row,Checks_TTXRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Checks_TTXRowChanging(Me, New Checks_TTXRowChangeEvent(CType(e.Row,Checks_TTXRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Checks_TTXRowDeleted(Me, New Checks_TTXRowChangeEvent(CType(e.Row,Checks_TTXRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Checks_TTXRowDeleting(Me, New Checks_TTXRowChangeEvent(CType(e.Row,Checks_TTXRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveChecks_TTXRow(ByVal row As Checks_TTXRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodInstrumentFiscalRedemptions = New dsFoodInstrumentFiscalRedemptions()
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
            attribute2.FixedValue = "Checks_TTXDataTable"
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
    Public Class Checks_TTXRow
        Inherits Global.System.Data.DataRow
        
        Private tableChecks_TTX As Checks_TTXDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableChecks_TTX = CType(Me.Table,Checks_TTXDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FiscalYear() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.FiscalYearColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FiscalYear' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.FiscalYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FiscalQuarter() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.FiscalQuarterColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FiscalQuarter' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.FiscalQuarterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FiscalMonth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.FiscalMonthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FiscalMonth' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.FiscalMonthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeId() As String
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.GranteeIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeId' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.GranteeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.GranteeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeName' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.GranteeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyId() As String
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.AgencyIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyId' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.AgencyIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.AgencyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyName' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.AgencyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceSiteId() As String
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.ServiceSiteIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSiteId' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.ServiceSiteIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceSiteName() As String
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.ServiceSiteNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSiteName' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.ServiceSiteNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWicId() As String
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.StateWicIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWicId' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.StateWicIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SerialNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.SerialNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerialNumber' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.SerialNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaidDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.PaidDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidDate' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.PaidDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaidAmount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.PaidAmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidAmount' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.PaidAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.WicStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicStatus' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.WicStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicStatusDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.WicStatusDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicStatusDescription' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.WicStatusDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Priority() As String
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.PriorityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Priority' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.PriorityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParticipationDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.ParticipationDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParticipationDate' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.ParticipationDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstDateToUse() As Date
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.FirstDateToUseColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstDateToUse' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.FirstDateToUseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastDateToUse() As Date
            Get
                Try 
                    Return CType(Me(Me.tableChecks_TTX.LastDateToUseColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastDateToUse' in table 'Checks_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChecks_TTX.LastDateToUseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFiscalYearNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.FiscalYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFiscalYearNull()
            Me(Me.tableChecks_TTX.FiscalYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFiscalQuarterNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.FiscalQuarterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFiscalQuarterNull()
            Me(Me.tableChecks_TTX.FiscalQuarterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFiscalMonthNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.FiscalMonthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFiscalMonthNull()
            Me(Me.tableChecks_TTX.FiscalMonthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeIdNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.GranteeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeIdNull()
            Me(Me.tableChecks_TTX.GranteeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeNameNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.GranteeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeNameNull()
            Me(Me.tableChecks_TTX.GranteeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIdNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.AgencyIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIdNull()
            Me(Me.tableChecks_TTX.AgencyIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.AgencyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyNameNull()
            Me(Me.tableChecks_TTX.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServiceSiteIdNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.ServiceSiteIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServiceSiteIdNull()
            Me(Me.tableChecks_TTX.ServiceSiteIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServiceSiteNameNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.ServiceSiteNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServiceSiteNameNull()
            Me(Me.tableChecks_TTX.ServiceSiteNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateWicIdNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.StateWicIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateWicIdNull()
            Me(Me.tableChecks_TTX.StateWicIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerialNumberNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.SerialNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerialNumberNull()
            Me(Me.tableChecks_TTX.SerialNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaidDateNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.PaidDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaidDateNull()
            Me(Me.tableChecks_TTX.PaidDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaidAmountNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.PaidAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaidAmountNull()
            Me(Me.tableChecks_TTX.PaidAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicStatusNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.WicStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicStatusNull()
            Me(Me.tableChecks_TTX.WicStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicStatusDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.WicStatusDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicStatusDescriptionNull()
            Me(Me.tableChecks_TTX.WicStatusDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPriorityNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.PriorityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPriorityNull()
            Me(Me.tableChecks_TTX.PriorityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParticipationDateNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.ParticipationDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParticipationDateNull()
            Me(Me.tableChecks_TTX.ParticipationDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirstDateToUseNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.FirstDateToUseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirstDateToUseNull()
            Me(Me.tableChecks_TTX.FirstDateToUseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastDateToUseNull() As Boolean
            Return Me.IsNull(Me.tableChecks_TTX.LastDateToUseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastDateToUseNull()
            Me(Me.tableChecks_TTX.LastDateToUseColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Checks_TTXRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Checks_TTXRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Checks_TTXRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Checks_TTXRow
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
