'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsBFInitiationReport"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsBFInitiationReport
    Inherits Global.System.Data.DataSet
    
    Private tableData_TTX As Data_TTXDataTable
    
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
            If (Not (ds.Tables("Data_TTX")) Is Nothing) Then
                MyBase.Tables.Add(New Data_TTXDataTable(ds.Tables("Data_TTX")))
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
     Global.System.ComponentModel.BrowsableAttribute(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Data_TTX() As Data_TTXDataTable
        Get
            Return Me.tableData_TTX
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
        Dim cln As dsBFInitiationReport = CType(MyBase.Clone,dsBFInitiationReport)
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
            If (Not (ds.Tables("Data_TTX")) Is Nothing) Then
                MyBase.Tables.Add(New Data_TTXDataTable(ds.Tables("Data_TTX")))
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
        Me.tableData_TTX = CType(MyBase.Tables("Data_TTX"),Data_TTXDataTable)
        If (initTable = true) Then
            If (Not (Me.tableData_TTX) Is Nothing) Then
                Me.tableData_TTX.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsBFInitiationReport"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsBFInitiationReport.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableData_TTX = New Data_TTXDataTable()
        MyBase.Tables.Add(Me.tableData_TTX)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeData_TTX() As Boolean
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
        Dim ds As dsBFInitiationReport = New dsBFInitiationReport()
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
    
    Public Delegate Sub Data_TTXRowChangeEventHandler(ByVal sender As Object, ByVal e As Data_TTXRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Data_TTXDataTable
        Inherits Global.System.Data.TypedTableBase(Of Data_TTXRow)
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnSubDescription As Global.System.Data.DataColumn
        
        Private columnGranteeId As Global.System.Data.DataColumn
        
        Private columnGranteeName As Global.System.Data.DataColumn
        
        Private columnAgencyId As Global.System.Data.DataColumn
        
        Private columnAgencyName As Global.System.Data.DataColumn
        
        Private columnServiceSiteId As Global.System.Data.DataColumn
        
        Private columnServiceSiteName As Global.System.Data.DataColumn
        
        Private columnEthnicityCode As Global.System.Data.DataColumn
        
        Private columnEthnicity As Global.System.Data.DataColumn
        
        Private columnRaceCode As Global.System.Data.DataColumn
        
        Private columnRace As Global.System.Data.DataColumn
        
        Private columnInfants As Global.System.Data.DataColumn
        
        Private columnInfants_Unk As Global.System.Data.DataColumn
        
        Private columnBFInfants As Global.System.Data.DataColumn
        
        Private columnBFInfants_PCT As Global.System.Data.DataColumn
        
        Private columnNBFInfants As Global.System.Data.DataColumn
        
        Private columnNBFInfants_PCT As Global.System.Data.DataColumn
        
        Private columnWicMomsTrimesterNbf1 As Global.System.Data.DataColumn
        
        Private columnWicMomsTrimesterBf1 As Global.System.Data.DataColumn
        
        Private columnWICMomsTrimester1_UNK As Global.System.Data.DataColumn
        
        Private columnWicMomsTrimesterNbf1_PCT As Global.System.Data.DataColumn
        
        Private columnWicMomsTrimesterBf1_PCT As Global.System.Data.DataColumn
        
        Private columnWicMomsTrimesterNbf2 As Global.System.Data.DataColumn
        
        Private columnWicMomsTrimesterBf2 As Global.System.Data.DataColumn
        
        Private columnWICMomsTrimester2_UNK As Global.System.Data.DataColumn
        
        Private columnWicMomsTrimesterNbf2_PCT As Global.System.Data.DataColumn
        
        Private columnWicMomsTrimesterBf2_PCT As Global.System.Data.DataColumn
        
        Private columnNonWicMomsAnyTrimesterNbf As Global.System.Data.DataColumn
        
        Private columnNonWicMomsAnyTrimesterBf As Global.System.Data.DataColumn
        
        Private columnNonWicMomsAnyTrimester_UNK As Global.System.Data.DataColumn
        
        Private columnNonWicMomsAnyTrimesterNbf_PCT As Global.System.Data.DataColumn
        
        Private columnNonWicMomsAnyTrimesterBf_PCT As Global.System.Data.DataColumn
        
        Private columnFBFInfants As Global.System.Data.DataColumn
        
        Private columnFBFInfants_UNK As Global.System.Data.DataColumn
        
        Private columnFBFInfants_PCT As Global.System.Data.DataColumn
        
        Private columnNBFInfantsMonth1 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Data_TTX"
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
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubDescription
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
        Public ReadOnly Property EthnicityCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEthnicityCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EthnicityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEthnicity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RaceCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRaceCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RaceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRace
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InfantsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInfants
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Infants_UnkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInfants_Unk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BFInfantsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBFInfants
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BFInfants_PCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBFInfants_PCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NBFInfantsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNBFInfants
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NBFInfants_PCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNBFInfants_PCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicMomsTrimesterNbf1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicMomsTrimesterNbf1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicMomsTrimesterBf1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicMomsTrimesterBf1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WICMomsTrimester1_UNKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICMomsTrimester1_UNK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicMomsTrimesterNbf1_PCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicMomsTrimesterNbf1_PCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicMomsTrimesterBf1_PCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicMomsTrimesterBf1_PCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicMomsTrimesterNbf2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicMomsTrimesterNbf2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicMomsTrimesterBf2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicMomsTrimesterBf2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WICMomsTrimester2_UNKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICMomsTrimester2_UNK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicMomsTrimesterNbf2_PCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicMomsTrimesterNbf2_PCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicMomsTrimesterBf2_PCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicMomsTrimesterBf2_PCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonWicMomsAnyTrimesterNbfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonWicMomsAnyTrimesterNbf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonWicMomsAnyTrimesterBfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonWicMomsAnyTrimesterBf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonWicMomsAnyTrimester_UNKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonWicMomsAnyTrimester_UNK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonWicMomsAnyTrimesterNbf_PCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonWicMomsAnyTrimesterNbf_PCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonWicMomsAnyTrimesterBf_PCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonWicMomsAnyTrimesterBf_PCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBFInfantsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBFInfants
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBFInfants_UNKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBFInfants_UNK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FBFInfants_PCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFBFInfants_PCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NBFInfantsMonth1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNBFInfantsMonth1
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Data_TTXRow
            Get
                Return CType(Me.Rows(index),Data_TTXRow)
            End Get
        End Property
        
        Public Event Data_TTXRowChanging As Data_TTXRowChangeEventHandler
        
        Public Event Data_TTXRowChanged As Data_TTXRowChangeEventHandler
        
        Public Event Data_TTXRowDeleting As Data_TTXRowChangeEventHandler
        
        Public Event Data_TTXRowDeleted As Data_TTXRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddData_TTXRow(ByVal row As Data_TTXRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddData_TTXRow(ByVal Description As String, ByVal SubDescription As String, ByVal GranteeId As String, ByVal GranteeName As String, ByVal AgencyId As String, ByVal AgencyName As String, ByVal ServiceSiteId As String, ByVal ServiceSiteName As String, ByVal EthnicityCode As String, ByVal Ethnicity As String, ByVal RaceCode As String, ByVal Race As String, ByVal Infants As Integer, ByVal Infants_Unk As Integer, ByVal BFInfants As Integer, ByVal BFInfants_PCT As Double, ByVal NBFInfants As Integer, ByVal NBFInfants_PCT As Double, ByVal WicMomsTrimesterNbf1 As Integer, ByVal WicMomsTrimesterBf1 As Integer, ByVal WICMomsTrimester1_UNK As Integer, ByVal WicMomsTrimesterNbf1_PCT As Double, ByVal WicMomsTrimesterBf1_PCT As Double, ByVal WicMomsTrimesterNbf2 As Integer, ByVal WicMomsTrimesterBf2 As Integer, ByVal WICMomsTrimester2_UNK As Integer, ByVal WicMomsTrimesterNbf2_PCT As Double, ByVal WicMomsTrimesterBf2_PCT As Double, ByVal NonWicMomsAnyTrimesterNbf As Integer, ByVal NonWicMomsAnyTrimesterBf As Integer, ByVal NonWicMomsAnyTrimester_UNK As Integer, ByVal NonWicMomsAnyTrimesterNbf_PCT As Double, ByVal NonWicMomsAnyTrimesterBf_PCT As Double, ByVal FBFInfants As Integer, ByVal FBFInfants_UNK As Integer, ByVal FBFInfants_PCT As Double, ByVal NBFInfantsMonth1 As Integer) As Data_TTXRow
            Dim rowData_TTXRow As Data_TTXRow = CType(Me.NewRow,Data_TTXRow)
            Dim columnValuesArray() As Object = New Object() {Description, SubDescription, GranteeId, GranteeName, AgencyId, AgencyName, ServiceSiteId, ServiceSiteName, EthnicityCode, Ethnicity, RaceCode, Race, Infants, Infants_Unk, BFInfants, BFInfants_PCT, NBFInfants, NBFInfants_PCT, WicMomsTrimesterNbf1, WicMomsTrimesterBf1, WICMomsTrimester1_UNK, WicMomsTrimesterNbf1_PCT, WicMomsTrimesterBf1_PCT, WicMomsTrimesterNbf2, WicMomsTrimesterBf2, WICMomsTrimester2_UNK, WicMomsTrimesterNbf2_PCT, WicMomsTrimesterBf2_PCT, NonWicMomsAnyTrimesterNbf, NonWicMomsAnyTrimesterBf, NonWicMomsAnyTrimester_UNK, NonWicMomsAnyTrimesterNbf_PCT, NonWicMomsAnyTrimesterBf_PCT, FBFInfants, FBFInfants_UNK, FBFInfants_PCT, NBFInfantsMonth1}
            rowData_TTXRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowData_TTXRow)
            Return rowData_TTXRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Data_TTXDataTable = CType(MyBase.Clone,Data_TTXDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Data_TTXDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnSubDescription = MyBase.Columns("SubDescription")
            Me.columnGranteeId = MyBase.Columns("GranteeId")
            Me.columnGranteeName = MyBase.Columns("GranteeName")
            Me.columnAgencyId = MyBase.Columns("AgencyId")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnServiceSiteId = MyBase.Columns("ServiceSiteId")
            Me.columnServiceSiteName = MyBase.Columns("ServiceSiteName")
            Me.columnEthnicityCode = MyBase.Columns("EthnicityCode")
            Me.columnEthnicity = MyBase.Columns("Ethnicity")
            Me.columnRaceCode = MyBase.Columns("RaceCode")
            Me.columnRace = MyBase.Columns("Race")
            Me.columnInfants = MyBase.Columns("Infants")
            Me.columnInfants_Unk = MyBase.Columns("Infants_UNK")
            Me.columnBFInfants = MyBase.Columns("BFInfants")
            Me.columnBFInfants_PCT = MyBase.Columns("BFInfants_PCT")
            Me.columnNBFInfants = MyBase.Columns("NBFInfants")
            Me.columnNBFInfants_PCT = MyBase.Columns("NBFInfants_PCT")
            Me.columnWicMomsTrimesterNbf1 = MyBase.Columns("WicMomsTrimesterNbf1")
            Me.columnWicMomsTrimesterBf1 = MyBase.Columns("WicMomsTrimesterBf1")
            Me.columnWICMomsTrimester1_UNK = MyBase.Columns("WicMomsTrimester1_UNK")
            Me.columnWicMomsTrimesterNbf1_PCT = MyBase.Columns("WicMomsTrimesterNbf1_PCT")
            Me.columnWicMomsTrimesterBf1_PCT = MyBase.Columns("WicMomsTrimesterBf1_PCT")
            Me.columnWicMomsTrimesterNbf2 = MyBase.Columns("WicMomsTrimesterNbf2")
            Me.columnWicMomsTrimesterBf2 = MyBase.Columns("WicMomsTrimesterBf2")
            Me.columnWICMomsTrimester2_UNK = MyBase.Columns("WicMomsTrimester2_UNK")
            Me.columnWicMomsTrimesterNbf2_PCT = MyBase.Columns("WicMomsTrimesterNbf2_PCT")
            Me.columnWicMomsTrimesterBf2_PCT = MyBase.Columns("WicMomsTrimesterBf2_PCT")
            Me.columnNonWicMomsAnyTrimesterNbf = MyBase.Columns("NonWicMomsAnyTrimesterNbf")
            Me.columnNonWicMomsAnyTrimesterBf = MyBase.Columns("NonWicMomsAnyTrimesterBf")
            Me.columnNonWicMomsAnyTrimester_UNK = MyBase.Columns("NonWicMomsAnyTrimester_UNK")
            Me.columnNonWicMomsAnyTrimesterNbf_PCT = MyBase.Columns("NonWicMomsAnyTrimesterNbf_PCT")
            Me.columnNonWicMomsAnyTrimesterBf_PCT = MyBase.Columns("NonWicMomsAnyTrimesterBf_PCT")
            Me.columnFBFInfants = MyBase.Columns("FBFInfants")
            Me.columnFBFInfants_UNK = MyBase.Columns("FBFInfants_UNK")
            Me.columnFBFInfants_PCT = MyBase.Columns("FBFInfants_PCT")
            Me.columnNBFInfantsMonth1 = MyBase.Columns("NBFInfantsMonth1")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnSubDescription = New Global.System.Data.DataColumn("SubDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubDescription)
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
            Me.columnEthnicityCode = New Global.System.Data.DataColumn("EthnicityCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEthnicityCode)
            Me.columnEthnicity = New Global.System.Data.DataColumn("Ethnicity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEthnicity)
            Me.columnRaceCode = New Global.System.Data.DataColumn("RaceCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRaceCode)
            Me.columnRace = New Global.System.Data.DataColumn("Race", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRace)
            Me.columnInfants = New Global.System.Data.DataColumn("Infants", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInfants)
            Me.columnInfants_Unk = New Global.System.Data.DataColumn("Infants_UNK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.columnInfants_Unk.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Infants_Unk")
            Me.columnInfants_Unk.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "Infants_UnkColumn")
            Me.columnInfants_Unk.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnInfants_Unk")
            Me.columnInfants_Unk.ExtendedProperties.Add("Generator_UserColumnName", "Infants_UNK")
            MyBase.Columns.Add(Me.columnInfants_Unk)
            Me.columnBFInfants = New Global.System.Data.DataColumn("BFInfants", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBFInfants)
            Me.columnBFInfants_PCT = New Global.System.Data.DataColumn("BFInfants_PCT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBFInfants_PCT)
            Me.columnNBFInfants = New Global.System.Data.DataColumn("NBFInfants", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNBFInfants)
            Me.columnNBFInfants_PCT = New Global.System.Data.DataColumn("NBFInfants_PCT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNBFInfants_PCT)
            Me.columnWicMomsTrimesterNbf1 = New Global.System.Data.DataColumn("WicMomsTrimesterNbf1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicMomsTrimesterNbf1)
            Me.columnWicMomsTrimesterBf1 = New Global.System.Data.DataColumn("WicMomsTrimesterBf1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicMomsTrimesterBf1)
            Me.columnWICMomsTrimester1_UNK = New Global.System.Data.DataColumn("WicMomsTrimester1_UNK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.columnWICMomsTrimester1_UNK.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "WICMomsTrimester1_UNK")
            Me.columnWICMomsTrimester1_UNK.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "WICMomsTrimester1_UNKColumn")
            Me.columnWICMomsTrimester1_UNK.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnWICMomsTrimester1_UNK")
            Me.columnWICMomsTrimester1_UNK.ExtendedProperties.Add("Generator_UserColumnName", "WicMomsTrimester1_UNK")
            MyBase.Columns.Add(Me.columnWICMomsTrimester1_UNK)
            Me.columnWicMomsTrimesterNbf1_PCT = New Global.System.Data.DataColumn("WicMomsTrimesterNbf1_PCT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicMomsTrimesterNbf1_PCT)
            Me.columnWicMomsTrimesterBf1_PCT = New Global.System.Data.DataColumn("WicMomsTrimesterBf1_PCT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicMomsTrimesterBf1_PCT)
            Me.columnWicMomsTrimesterNbf2 = New Global.System.Data.DataColumn("WicMomsTrimesterNbf2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicMomsTrimesterNbf2)
            Me.columnWicMomsTrimesterBf2 = New Global.System.Data.DataColumn("WicMomsTrimesterBf2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicMomsTrimesterBf2)
            Me.columnWICMomsTrimester2_UNK = New Global.System.Data.DataColumn("WicMomsTrimester2_UNK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.columnWICMomsTrimester2_UNK.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "WICMomsTrimester2_UNK")
            Me.columnWICMomsTrimester2_UNK.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "WICMomsTrimester2_UNKColumn")
            Me.columnWICMomsTrimester2_UNK.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnWICMomsTrimester2_UNK")
            Me.columnWICMomsTrimester2_UNK.ExtendedProperties.Add("Generator_UserColumnName", "WicMomsTrimester2_UNK")
            MyBase.Columns.Add(Me.columnWICMomsTrimester2_UNK)
            Me.columnWicMomsTrimesterNbf2_PCT = New Global.System.Data.DataColumn("WicMomsTrimesterNbf2_PCT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicMomsTrimesterNbf2_PCT)
            Me.columnWicMomsTrimesterBf2_PCT = New Global.System.Data.DataColumn("WicMomsTrimesterBf2_PCT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicMomsTrimesterBf2_PCT)
            Me.columnNonWicMomsAnyTrimesterNbf = New Global.System.Data.DataColumn("NonWicMomsAnyTrimesterNbf", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonWicMomsAnyTrimesterNbf)
            Me.columnNonWicMomsAnyTrimesterBf = New Global.System.Data.DataColumn("NonWicMomsAnyTrimesterBf", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonWicMomsAnyTrimesterBf)
            Me.columnNonWicMomsAnyTrimester_UNK = New Global.System.Data.DataColumn("NonWicMomsAnyTrimester_UNK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonWicMomsAnyTrimester_UNK)
            Me.columnNonWicMomsAnyTrimesterNbf_PCT = New Global.System.Data.DataColumn("NonWicMomsAnyTrimesterNbf_PCT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonWicMomsAnyTrimesterNbf_PCT)
            Me.columnNonWicMomsAnyTrimesterBf_PCT = New Global.System.Data.DataColumn("NonWicMomsAnyTrimesterBf_PCT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonWicMomsAnyTrimesterBf_PCT)
            Me.columnFBFInfants = New Global.System.Data.DataColumn("FBFInfants", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBFInfants)
            Me.columnFBFInfants_UNK = New Global.System.Data.DataColumn("FBFInfants_UNK", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBFInfants_UNK)
            Me.columnFBFInfants_PCT = New Global.System.Data.DataColumn("FBFInfants_PCT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFBFInfants_PCT)
            Me.columnNBFInfantsMonth1 = New Global.System.Data.DataColumn("NBFInfantsMonth1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNBFInfantsMonth1)
            Me.columnDescription.MaxLength = 100
            Me.columnSubDescription.MaxLength = 100
            Me.columnGranteeId.MaxLength = 11
            Me.columnGranteeName.MaxLength = 50
            Me.columnAgencyId.MaxLength = 3
            Me.columnAgencyName.MaxLength = 50
            Me.columnServiceSiteId.MaxLength = 3
            Me.columnServiceSiteName.MaxLength = 50
            Me.columnEthnicityCode.MaxLength = 1
            Me.columnEthnicity.MaxLength = 150
            Me.columnRaceCode.MaxLength = 3
            Me.columnRace.MaxLength = 30
            Me.columnBFInfants_PCT.Caption = "BFInfantsPCT"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewData_TTXRow() As Data_TTXRow
            Return CType(Me.NewRow,Data_TTXRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Data_TTXRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Data_TTXRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Data_TTXRowChanged(Me, New Data_TTXRowChangeEvent(CType(e.Row,Data_TTXRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Data_TTXRowChanging(Me, New Data_TTXRowChangeEvent(CType(e.Row,Data_TTXRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Data_TTXRowDeleted(Me, New Data_TTXRowChangeEvent(CType(e.Row,Data_TTXRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Data_TTXRowDeleting(Me, New Data_TTXRowChangeEvent(CType(e.Row,Data_TTXRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveData_TTXRow(ByVal row As Data_TTXRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBFInitiationReport = New dsBFInitiationReport()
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
            attribute2.FixedValue = "Data_TTXDataTable"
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
    Partial Public Class Data_TTXRow
        Inherits Global.System.Data.DataRow
        
        Private tableData_TTX As Data_TTXDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableData_TTX = CType(Me.Table,Data_TTXDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.SubDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubDescription' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.SubDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeId() As String
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.GranteeIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeId' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.GranteeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.GranteeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeName' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.GranteeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyId() As String
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.AgencyIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyId' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.AgencyIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.AgencyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyName' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.AgencyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceSiteId() As String
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.ServiceSiteIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSiteId' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.ServiceSiteIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceSiteName() As String
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.ServiceSiteNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSiteName' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.ServiceSiteNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EthnicityCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.EthnicityCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EthnicityCode' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.EthnicityCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ethnicity() As String
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.EthnicityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ethnicity' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.EthnicityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RaceCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.RaceCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RaceCode' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.RaceCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Race() As String
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.RaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Race' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.RaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Infants() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.InfantsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Infants' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.InfantsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Infants_Unk() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.Infants_UnkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Infants_UNK' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.Infants_UnkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BFInfants() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.BFInfantsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BFInfants' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.BFInfantsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BFInfants_PCT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.BFInfants_PCTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BFInfants_PCT' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.BFInfants_PCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NBFInfants() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.NBFInfantsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NBFInfants' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.NBFInfantsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NBFInfants_PCT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.NBFInfants_PCTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NBFInfants_PCT' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.NBFInfants_PCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicMomsTrimesterNbf1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.WicMomsTrimesterNbf1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicMomsTrimesterNbf1' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.WicMomsTrimesterNbf1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicMomsTrimesterBf1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.WicMomsTrimesterBf1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicMomsTrimesterBf1' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.WicMomsTrimesterBf1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICMomsTrimester1_UNK() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.WICMomsTrimester1_UNKColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicMomsTrimester1_UNK' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.WICMomsTrimester1_UNKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicMomsTrimesterNbf1_PCT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.WicMomsTrimesterNbf1_PCTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicMomsTrimesterNbf1_PCT' in table 'Data_TTX' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.WicMomsTrimesterNbf1_PCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicMomsTrimesterBf1_PCT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.WicMomsTrimesterBf1_PCTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicMomsTrimesterBf1_PCT' in table 'Data_TTX' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.WicMomsTrimesterBf1_PCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicMomsTrimesterNbf2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.WicMomsTrimesterNbf2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicMomsTrimesterNbf2' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.WicMomsTrimesterNbf2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicMomsTrimesterBf2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.WicMomsTrimesterBf2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicMomsTrimesterBf2' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.WicMomsTrimesterBf2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICMomsTrimester2_UNK() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.WICMomsTrimester2_UNKColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicMomsTrimester2_UNK' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.WICMomsTrimester2_UNKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicMomsTrimesterNbf2_PCT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.WicMomsTrimesterNbf2_PCTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicMomsTrimesterNbf2_PCT' in table 'Data_TTX' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.WicMomsTrimesterNbf2_PCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicMomsTrimesterBf2_PCT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.WicMomsTrimesterBf2_PCTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicMomsTrimesterBf2_PCT' in table 'Data_TTX' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.WicMomsTrimesterBf2_PCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonWicMomsAnyTrimesterNbf() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.NonWicMomsAnyTrimesterNbfColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonWicMomsAnyTrimesterNbf' in table 'Data_TTX' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.NonWicMomsAnyTrimesterNbfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonWicMomsAnyTrimesterBf() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.NonWicMomsAnyTrimesterBfColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonWicMomsAnyTrimesterBf' in table 'Data_TTX' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.NonWicMomsAnyTrimesterBfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonWicMomsAnyTrimester_UNK() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.NonWicMomsAnyTrimester_UNKColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonWicMomsAnyTrimester_UNK' in table 'Data_TTX' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.NonWicMomsAnyTrimester_UNKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonWicMomsAnyTrimesterNbf_PCT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.NonWicMomsAnyTrimesterNbf_PCTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonWicMomsAnyTrimesterNbf_PCT' in table 'Data_TTX' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.NonWicMomsAnyTrimesterNbf_PCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonWicMomsAnyTrimesterBf_PCT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.NonWicMomsAnyTrimesterBf_PCTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonWicMomsAnyTrimesterBf_PCT' in table 'Data_TTX' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.NonWicMomsAnyTrimesterBf_PCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBFInfants() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.FBFInfantsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FBFInfants' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.FBFInfantsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBFInfants_UNK() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.FBFInfants_UNKColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FBFInfants_UNK' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.FBFInfants_UNKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FBFInfants_PCT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.FBFInfants_PCTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FBFInfants_PCT' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.FBFInfants_PCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NBFInfantsMonth1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_TTX.NBFInfantsMonth1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NBFInfantsMonth1' in table 'Data_TTX' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_TTX.NBFInfantsMonth1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableData_TTX.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.SubDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubDescriptionNull()
            Me(Me.tableData_TTX.SubDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeIdNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.GranteeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeIdNull()
            Me(Me.tableData_TTX.GranteeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeNameNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.GranteeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeNameNull()
            Me(Me.tableData_TTX.GranteeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIdNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.AgencyIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIdNull()
            Me(Me.tableData_TTX.AgencyIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.AgencyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyNameNull()
            Me(Me.tableData_TTX.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServiceSiteIdNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.ServiceSiteIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServiceSiteIdNull()
            Me(Me.tableData_TTX.ServiceSiteIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServiceSiteNameNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.ServiceSiteNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServiceSiteNameNull()
            Me(Me.tableData_TTX.ServiceSiteNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEthnicityCodeNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.EthnicityCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEthnicityCodeNull()
            Me(Me.tableData_TTX.EthnicityCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEthnicityNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.EthnicityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEthnicityNull()
            Me(Me.tableData_TTX.EthnicityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRaceCodeNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.RaceCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRaceCodeNull()
            Me(Me.tableData_TTX.RaceCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRaceNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.RaceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRaceNull()
            Me(Me.tableData_TTX.RaceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInfantsNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.InfantsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInfantsNull()
            Me(Me.tableData_TTX.InfantsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInfants_UnkNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.Infants_UnkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInfants_UnkNull()
            Me(Me.tableData_TTX.Infants_UnkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBFInfantsNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.BFInfantsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBFInfantsNull()
            Me(Me.tableData_TTX.BFInfantsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBFInfants_PCTNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.BFInfants_PCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBFInfants_PCTNull()
            Me(Me.tableData_TTX.BFInfants_PCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNBFInfantsNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.NBFInfantsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNBFInfantsNull()
            Me(Me.tableData_TTX.NBFInfantsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNBFInfants_PCTNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.NBFInfants_PCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNBFInfants_PCTNull()
            Me(Me.tableData_TTX.NBFInfants_PCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicMomsTrimesterNbf1Null() As Boolean
            Return Me.IsNull(Me.tableData_TTX.WicMomsTrimesterNbf1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicMomsTrimesterNbf1Null()
            Me(Me.tableData_TTX.WicMomsTrimesterNbf1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicMomsTrimesterBf1Null() As Boolean
            Return Me.IsNull(Me.tableData_TTX.WicMomsTrimesterBf1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicMomsTrimesterBf1Null()
            Me(Me.tableData_TTX.WicMomsTrimesterBf1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWICMomsTrimester1_UNKNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.WICMomsTrimester1_UNKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWICMomsTrimester1_UNKNull()
            Me(Me.tableData_TTX.WICMomsTrimester1_UNKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicMomsTrimesterNbf1_PCTNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.WicMomsTrimesterNbf1_PCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicMomsTrimesterNbf1_PCTNull()
            Me(Me.tableData_TTX.WicMomsTrimesterNbf1_PCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicMomsTrimesterBf1_PCTNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.WicMomsTrimesterBf1_PCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicMomsTrimesterBf1_PCTNull()
            Me(Me.tableData_TTX.WicMomsTrimesterBf1_PCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicMomsTrimesterNbf2Null() As Boolean
            Return Me.IsNull(Me.tableData_TTX.WicMomsTrimesterNbf2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicMomsTrimesterNbf2Null()
            Me(Me.tableData_TTX.WicMomsTrimesterNbf2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicMomsTrimesterBf2Null() As Boolean
            Return Me.IsNull(Me.tableData_TTX.WicMomsTrimesterBf2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicMomsTrimesterBf2Null()
            Me(Me.tableData_TTX.WicMomsTrimesterBf2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWICMomsTrimester2_UNKNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.WICMomsTrimester2_UNKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWICMomsTrimester2_UNKNull()
            Me(Me.tableData_TTX.WICMomsTrimester2_UNKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicMomsTrimesterNbf2_PCTNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.WicMomsTrimesterNbf2_PCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicMomsTrimesterNbf2_PCTNull()
            Me(Me.tableData_TTX.WicMomsTrimesterNbf2_PCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicMomsTrimesterBf2_PCTNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.WicMomsTrimesterBf2_PCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicMomsTrimesterBf2_PCTNull()
            Me(Me.tableData_TTX.WicMomsTrimesterBf2_PCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonWicMomsAnyTrimesterNbfNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.NonWicMomsAnyTrimesterNbfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonWicMomsAnyTrimesterNbfNull()
            Me(Me.tableData_TTX.NonWicMomsAnyTrimesterNbfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonWicMomsAnyTrimesterBfNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.NonWicMomsAnyTrimesterBfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonWicMomsAnyTrimesterBfNull()
            Me(Me.tableData_TTX.NonWicMomsAnyTrimesterBfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonWicMomsAnyTrimester_UNKNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.NonWicMomsAnyTrimester_UNKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonWicMomsAnyTrimester_UNKNull()
            Me(Me.tableData_TTX.NonWicMomsAnyTrimester_UNKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonWicMomsAnyTrimesterNbf_PCTNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.NonWicMomsAnyTrimesterNbf_PCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonWicMomsAnyTrimesterNbf_PCTNull()
            Me(Me.tableData_TTX.NonWicMomsAnyTrimesterNbf_PCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonWicMomsAnyTrimesterBf_PCTNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.NonWicMomsAnyTrimesterBf_PCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonWicMomsAnyTrimesterBf_PCTNull()
            Me(Me.tableData_TTX.NonWicMomsAnyTrimesterBf_PCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFBFInfantsNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.FBFInfantsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFBFInfantsNull()
            Me(Me.tableData_TTX.FBFInfantsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFBFInfants_UNKNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.FBFInfants_UNKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFBFInfants_UNKNull()
            Me(Me.tableData_TTX.FBFInfants_UNKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFBFInfants_PCTNull() As Boolean
            Return Me.IsNull(Me.tableData_TTX.FBFInfants_PCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFBFInfants_PCTNull()
            Me(Me.tableData_TTX.FBFInfants_PCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNBFInfantsMonth1Null() As Boolean
            Return Me.IsNull(Me.tableData_TTX.NBFInfantsMonth1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNBFInfantsMonth1Null()
            Me(Me.tableData_TTX.NBFInfantsMonth1Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Data_TTXRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Data_TTXRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Data_TTXRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Data_TTXRow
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
