Namespace WIC.Calendar
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsGroupClassRoster"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsGroupClassRoster
    Inherits Global.System.Data.DataSet
    
    Private tableGroupClassRoster_TTX As GroupClassRoster_TTXDataTable
    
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
            If (Not (ds.Tables("GroupClassRoster_TTX")) Is Nothing) Then
                MyBase.Tables.Add(New GroupClassRoster_TTXDataTable(ds.Tables("GroupClassRoster_TTX")))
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
    Public ReadOnly Property GroupClassRoster_TTX() As GroupClassRoster_TTXDataTable
        Get
            Return Me.tableGroupClassRoster_TTX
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
        Dim cln As dsGroupClassRoster = CType(MyBase.Clone,dsGroupClassRoster)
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
            If (Not (ds.Tables("GroupClassRoster_TTX")) Is Nothing) Then
                MyBase.Tables.Add(New GroupClassRoster_TTXDataTable(ds.Tables("GroupClassRoster_TTX")))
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
        Me.tableGroupClassRoster_TTX = CType(MyBase.Tables("GroupClassRoster_TTX"),GroupClassRoster_TTXDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGroupClassRoster_TTX) Is Nothing) Then
                Me.tableGroupClassRoster_TTX.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsGroupClassRoster"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsGroupClassRoster.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableGroupClassRoster_TTX = New GroupClassRoster_TTXDataTable()
        MyBase.Tables.Add(Me.tableGroupClassRoster_TTX)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeGroupClassRoster_TTX() As Boolean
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
        Dim ds As dsGroupClassRoster = New dsGroupClassRoster()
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
    
    Public Delegate Sub GroupClassRoster_TTXRowChangeEventHandler(ByVal sender As Object, ByVal e As GroupClassRoster_TTXRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class GroupClassRoster_TTXDataTable
        Inherits Global.System.Data.TypedTableBase(Of GroupClassRoster_TTXRow)
        
        Private columnGranteeId As Global.System.Data.DataColumn
        
        Private columnGranteeName As Global.System.Data.DataColumn
        
        Private columnAgencyId As Global.System.Data.DataColumn
        
        Private columnAgencyName As Global.System.Data.DataColumn
        
        Private columnServiceSiteId As Global.System.Data.DataColumn
        
        Private columnServiceSiteName As Global.System.Data.DataColumn
        
        Private columnClassScheduleId As Global.System.Data.DataColumn
        
        Private columnClassDate As Global.System.Data.DataColumn
        
        Private columnClassTime As Global.System.Data.DataColumn
        
        Private columnClassDuration As Global.System.Data.DataColumn
        
        Private columnClassResource As Global.System.Data.DataColumn
        
        Private columnClassTopic As Global.System.Data.DataColumn
        
        Private columnClassLanguage As Global.System.Data.DataColumn
        
        Private columnHouseHoldId As Global.System.Data.DataColumn
        
        Private columnStateWicId As Global.System.Data.DataColumn
        
        Private columnFullName As Global.System.Data.DataColumn
        
        Private columnWicStatus As Global.System.Data.DataColumn
        
        Private columnFormattedTelephone1 As Global.System.Data.DataColumn
        
        Private columnFormattedTelephone2 As Global.System.Data.DataColumn
        
        Private columnClassStart As Global.System.Data.DataColumn
        
        Private columnClassEnd As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "GroupClassRoster_TTX"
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
        Public ReadOnly Property ClassScheduleIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassScheduleId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassDurationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassDuration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassResourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassResource
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassTopicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassTopic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassLanguageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassLanguage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseHoldIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseHoldId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWicId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFullName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FormattedTelephone1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormattedTelephone1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FormattedTelephone2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormattedTelephone2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassStart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassEndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassEnd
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As GroupClassRoster_TTXRow
            Get
                Return CType(Me.Rows(index),GroupClassRoster_TTXRow)
            End Get
        End Property
        
        Public Event GroupClassRoster_TTXRowChanging As GroupClassRoster_TTXRowChangeEventHandler
        
        Public Event GroupClassRoster_TTXRowChanged As GroupClassRoster_TTXRowChangeEventHandler
        
        Public Event GroupClassRoster_TTXRowDeleting As GroupClassRoster_TTXRowChangeEventHandler
        
        Public Event GroupClassRoster_TTXRowDeleted As GroupClassRoster_TTXRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddGroupClassRoster_TTXRow(ByVal row As GroupClassRoster_TTXRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddGroupClassRoster_TTXRow(ByVal GranteeId As String, ByVal GranteeName As String, ByVal AgencyId As String, ByVal AgencyName As String, ByVal ServiceSiteId As String, ByVal ServiceSiteName As String, ByVal ClassScheduleId As Integer, ByVal ClassDate As Date, ByVal ClassTime As String, ByVal ClassDuration As Integer, ByVal ClassResource As String, ByVal ClassTopic As String, ByVal ClassLanguage As String, ByVal HouseHoldId As String, ByVal StateWicId As String, ByVal FullName As String, ByVal WicStatus As String, ByVal FormattedTelephone1 As String, ByVal FormattedTelephone2 As String, ByVal ClassStart As Date, ByVal ClassEnd As Date) As GroupClassRoster_TTXRow
            Dim rowGroupClassRoster_TTXRow As GroupClassRoster_TTXRow = CType(Me.NewRow,GroupClassRoster_TTXRow)
            Dim columnValuesArray() As Object = New Object() {GranteeId, GranteeName, AgencyId, AgencyName, ServiceSiteId, ServiceSiteName, ClassScheduleId, ClassDate, ClassTime, ClassDuration, ClassResource, ClassTopic, ClassLanguage, HouseHoldId, StateWicId, FullName, WicStatus, FormattedTelephone1, FormattedTelephone2, ClassStart, ClassEnd}
            rowGroupClassRoster_TTXRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowGroupClassRoster_TTXRow)
            Return rowGroupClassRoster_TTXRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As GroupClassRoster_TTXDataTable = CType(MyBase.Clone,GroupClassRoster_TTXDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New GroupClassRoster_TTXDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnGranteeId = MyBase.Columns("GranteeId")
            Me.columnGranteeName = MyBase.Columns("GranteeName")
            Me.columnAgencyId = MyBase.Columns("AgencyId")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnServiceSiteId = MyBase.Columns("ServiceSiteId")
            Me.columnServiceSiteName = MyBase.Columns("ServiceSiteName")
            Me.columnClassScheduleId = MyBase.Columns("ClassScheduleId")
            Me.columnClassDate = MyBase.Columns("ClassDate")
            Me.columnClassTime = MyBase.Columns("ClassTime")
            Me.columnClassDuration = MyBase.Columns("ClassDuration")
            Me.columnClassResource = MyBase.Columns("ClassResource")
            Me.columnClassTopic = MyBase.Columns("ClassTopic")
            Me.columnClassLanguage = MyBase.Columns("ClassLanguage")
            Me.columnHouseHoldId = MyBase.Columns("HouseHoldId")
            Me.columnStateWicId = MyBase.Columns("StateWicId")
            Me.columnFullName = MyBase.Columns("FullName")
            Me.columnWicStatus = MyBase.Columns("WicStatus")
            Me.columnFormattedTelephone1 = MyBase.Columns("FormattedTelephone1")
            Me.columnFormattedTelephone2 = MyBase.Columns("FormattedTelephone2")
            Me.columnClassStart = MyBase.Columns("ClassStart")
            Me.columnClassEnd = MyBase.Columns("ClassEnd")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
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
            Me.columnClassScheduleId = New Global.System.Data.DataColumn("ClassScheduleId", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassScheduleId)
            Me.columnClassDate = New Global.System.Data.DataColumn("ClassDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassDate)
            Me.columnClassTime = New Global.System.Data.DataColumn("ClassTime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassTime)
            Me.columnClassDuration = New Global.System.Data.DataColumn("ClassDuration", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassDuration)
            Me.columnClassResource = New Global.System.Data.DataColumn("ClassResource", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassResource)
            Me.columnClassTopic = New Global.System.Data.DataColumn("ClassTopic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassTopic)
            Me.columnClassLanguage = New Global.System.Data.DataColumn("ClassLanguage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassLanguage)
            Me.columnHouseHoldId = New Global.System.Data.DataColumn("HouseHoldId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseHoldId)
            Me.columnStateWicId = New Global.System.Data.DataColumn("StateWicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWicId)
            Me.columnFullName = New Global.System.Data.DataColumn("FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFullName)
            Me.columnWicStatus = New Global.System.Data.DataColumn("WicStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicStatus)
            Me.columnFormattedTelephone1 = New Global.System.Data.DataColumn("FormattedTelephone1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormattedTelephone1)
            Me.columnFormattedTelephone2 = New Global.System.Data.DataColumn("FormattedTelephone2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormattedTelephone2)
            Me.columnClassStart = New Global.System.Data.DataColumn("ClassStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassStart)
            Me.columnClassEnd = New Global.System.Data.DataColumn("ClassEnd", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassEnd)
            Me.columnGranteeId.MaxLength = 11
            Me.columnGranteeName.MaxLength = 50
            Me.columnAgencyId.MaxLength = 3
            Me.columnAgencyName.MaxLength = 50
            Me.columnServiceSiteId.MaxLength = 3
            Me.columnServiceSiteName.MaxLength = 50
            Me.columnClassTime.MaxLength = 4
            Me.columnClassResource.MaxLength = 50
            Me.columnClassTopic.MaxLength = 50
            Me.columnClassLanguage.MaxLength = 135
            Me.columnHouseHoldId.MaxLength = 8
            Me.columnStateWicId.MaxLength = 8
            Me.columnWicStatus.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewGroupClassRoster_TTXRow() As GroupClassRoster_TTXRow
            Return CType(Me.NewRow,GroupClassRoster_TTXRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New GroupClassRoster_TTXRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(GroupClassRoster_TTXRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent GroupClassRoster_TTXRowChanged(Me, New GroupClassRoster_TTXRowChangeEvent(CType(e.Row,GroupClassRoster_TTXRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent GroupClassRoster_TTXRowChanging(Me, New GroupClassRoster_TTXRowChangeEvent(CType(e.Row,GroupClassRoster_TTXRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent GroupClassRoster_TTXRowDeleted(Me, New GroupClassRoster_TTXRowChangeEvent(CType(e.Row,GroupClassRoster_TTXRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent GroupClassRoster_TTXRowDeleting(Me, New GroupClassRoster_TTXRowChangeEvent(CType(e.Row,GroupClassRoster_TTXRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveGroupClassRoster_TTXRow(ByVal row As GroupClassRoster_TTXRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsGroupClassRoster = New dsGroupClassRoster()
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
            attribute2.FixedValue = "GroupClassRoster_TTXDataTable"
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
    Public Class GroupClassRoster_TTXRow
        Inherits Global.System.Data.DataRow
        
        Private tableGroupClassRoster_TTX As GroupClassRoster_TTXDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGroupClassRoster_TTX = CType(Me.Table,GroupClassRoster_TTXDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeId() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.GranteeIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeId' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.GranteeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.GranteeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeName' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.GranteeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyId() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.AgencyIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyId' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.AgencyIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.AgencyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyName' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.AgencyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceSiteId() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.ServiceSiteIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSiteId' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.ServiceSiteIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceSiteName() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.ServiceSiteNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSiteName' in table 'GroupClassRoster_TTX' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.ServiceSiteNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassScheduleId() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.ClassScheduleIdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassScheduleId' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.ClassScheduleIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.ClassDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassDate' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.ClassDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.ClassTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassTime' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.ClassTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassDuration() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.ClassDurationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassDuration' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.ClassDurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassResource() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.ClassResourceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassResource' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.ClassResourceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassTopic() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.ClassTopicColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassTopic' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.ClassTopicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassLanguage() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.ClassLanguageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassLanguage' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.ClassLanguageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseHoldId() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.HouseHoldIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseHoldId' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.HouseHoldIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWicId() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.StateWicIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWicId' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.StateWicIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.FullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FullName' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.FullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.WicStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicStatus' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.WicStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormattedTelephone1() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.FormattedTelephone1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormattedTelephone1' in table 'GroupClassRoster_TTX' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.FormattedTelephone1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormattedTelephone2() As String
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.FormattedTelephone2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormattedTelephone2' in table 'GroupClassRoster_TTX' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.FormattedTelephone2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.ClassStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassStart' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.ClassStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassEnd() As Date
            Get
                Try 
                    Return CType(Me(Me.tableGroupClassRoster_TTX.ClassEndColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassEnd' in table 'GroupClassRoster_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupClassRoster_TTX.ClassEndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeIdNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.GranteeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeIdNull()
            Me(Me.tableGroupClassRoster_TTX.GranteeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeNameNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.GranteeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeNameNull()
            Me(Me.tableGroupClassRoster_TTX.GranteeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIdNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.AgencyIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIdNull()
            Me(Me.tableGroupClassRoster_TTX.AgencyIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.AgencyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyNameNull()
            Me(Me.tableGroupClassRoster_TTX.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServiceSiteIdNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.ServiceSiteIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServiceSiteIdNull()
            Me(Me.tableGroupClassRoster_TTX.ServiceSiteIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServiceSiteNameNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.ServiceSiteNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServiceSiteNameNull()
            Me(Me.tableGroupClassRoster_TTX.ServiceSiteNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassScheduleIdNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.ClassScheduleIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassScheduleIdNull()
            Me(Me.tableGroupClassRoster_TTX.ClassScheduleIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassDateNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.ClassDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassDateNull()
            Me(Me.tableGroupClassRoster_TTX.ClassDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassTimeNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.ClassTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassTimeNull()
            Me(Me.tableGroupClassRoster_TTX.ClassTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassDurationNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.ClassDurationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassDurationNull()
            Me(Me.tableGroupClassRoster_TTX.ClassDurationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassResourceNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.ClassResourceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassResourceNull()
            Me(Me.tableGroupClassRoster_TTX.ClassResourceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassTopicNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.ClassTopicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassTopicNull()
            Me(Me.tableGroupClassRoster_TTX.ClassTopicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassLanguageNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.ClassLanguageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassLanguageNull()
            Me(Me.tableGroupClassRoster_TTX.ClassLanguageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseHoldIdNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.HouseHoldIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseHoldIdNull()
            Me(Me.tableGroupClassRoster_TTX.HouseHoldIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateWicIdNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.StateWicIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateWicIdNull()
            Me(Me.tableGroupClassRoster_TTX.StateWicIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFullNameNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.FullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFullNameNull()
            Me(Me.tableGroupClassRoster_TTX.FullNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicStatusNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.WicStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicStatusNull()
            Me(Me.tableGroupClassRoster_TTX.WicStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormattedTelephone1Null() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.FormattedTelephone1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormattedTelephone1Null()
            Me(Me.tableGroupClassRoster_TTX.FormattedTelephone1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormattedTelephone2Null() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.FormattedTelephone2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormattedTelephone2Null()
            Me(Me.tableGroupClassRoster_TTX.FormattedTelephone2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassStartNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.ClassStartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassStartNull()
            Me(Me.tableGroupClassRoster_TTX.ClassStartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassEndNull() As Boolean
            Return Me.IsNull(Me.tableGroupClassRoster_TTX.ClassEndColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassEndNull()
            Me(Me.tableGroupClassRoster_TTX.ClassEndColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class GroupClassRoster_TTXRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As GroupClassRoster_TTXRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As GroupClassRoster_TTXRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As GroupClassRoster_TTXRow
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
End Namespace
