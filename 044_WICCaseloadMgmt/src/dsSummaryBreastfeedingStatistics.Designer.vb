'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsSummaryBreastfeedingStatistics"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsSummaryBreastfeedingStatistics
    Inherits Global.System.Data.DataSet
    
    Private tableSummaryBreastfeedingStatistics As SummaryBreastfeedingStatisticsDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("uspSummaryBreastfeedingStatistics")) Is Nothing) Then
                MyBase.Tables.Add(New SummaryBreastfeedingStatisticsDataTable(ds.Tables("uspSummaryBreastfeedingStatistics")))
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
    Public ReadOnly Property SummaryBreastfeedingStatistics() As SummaryBreastfeedingStatisticsDataTable
        Get
            Return Me.tableSummaryBreastfeedingStatistics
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
        Dim cln As dsSummaryBreastfeedingStatistics = CType(MyBase.Clone,dsSummaryBreastfeedingStatistics)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("uspSummaryBreastfeedingStatistics")) Is Nothing) Then
                MyBase.Tables.Add(New SummaryBreastfeedingStatisticsDataTable(ds.Tables("uspSummaryBreastfeedingStatistics")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
        Me.tableSummaryBreastfeedingStatistics = CType(MyBase.Tables("uspSummaryBreastfeedingStatistics"),SummaryBreastfeedingStatisticsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSummaryBreastfeedingStatistics) Is Nothing) Then
                Me.tableSummaryBreastfeedingStatistics.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsSummaryBreastfeedingStatistics"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsSummaryBreastfeedingStatistics.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSummaryBreastfeedingStatistics = New SummaryBreastfeedingStatisticsDataTable
        MyBase.Tables.Add(Me.tableSummaryBreastfeedingStatistics)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuspSummaryBreastfeedingStatistics() As Boolean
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
        Dim ds As dsSummaryBreastfeedingStatistics = New dsSummaryBreastfeedingStatistics
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    
    Public Delegate Sub uspSummaryBreastfeedingStatisticsRowChangeEventHandler(ByVal sender As Object, ByVal e As uspSummaryBreastfeedingStatisticsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class SummaryBreastfeedingStatisticsDataTable
        Inherits Global.System.Data.TypedTableBase(Of uspSummaryBreastfeedingStatisticsRow)
        
        Private columnLocalAgencyID As Global.System.Data.DataColumn
        
        Private columnLocalAgencyDesc As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthEverBFYes As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthEverBFNo As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthEverBFUn As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthEverBFInComp As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthMom3MonPartEverBFYes As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthMom3MonPartEverBFNo As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthMom3MonPartEverBFUn As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthMom3MonPartEverBFInComp As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthEverBFCurBFYes As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthEverBFCurBFNo As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthEverBFCurBFUn As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthEverBFCurBFInComp As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthMom3MonPartEverBFCurBFYes As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthMom3MonPartEverBFCurBFNo As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthMom3MonPartEverBFCurBFUn As Global.System.Data.DataColumn
        
        Private columnAge3rdMonthMom3MonPartEverBFCurBFInComp As Global.System.Data.DataColumn
        
        Private columnAge1YearEverBFCurBFYes As Global.System.Data.DataColumn
        
        Private columnAge1YearEverBFCurBFNo As Global.System.Data.DataColumn
        
        Private columnAge1YearEverBFCurBFUn As Global.System.Data.DataColumn
        
        Private columnAge1YearEverBFCurBFInComp As Global.System.Data.DataColumn
        
        Private columnAge1YearMom3MonPartEverBFCurBFYes As Global.System.Data.DataColumn
        
        Private columnAge1YearMom3MonPartEverBFCurBFNo As Global.System.Data.DataColumn
        
        Private columnAge1YearMom3MonPartEverBFCurBFUn As Global.System.Data.DataColumn
        
        Private columnAge1YearMom3MonPartEverBFCurBFInComp As Global.System.Data.DataColumn
        
        Private columnAge24MonthsEverBFYes As Global.System.Data.DataColumn
        
        Private columnAge24MonthsEverBFNo As Global.System.Data.DataColumn
        
        Private columnAge24MonthsEverBFUn As Global.System.Data.DataColumn
        
        Private columnAge24MonthsEverBFInComp As Global.System.Data.DataColumn
        
        Private columnAge24MonthsMom3MonPartEverBFYes As Global.System.Data.DataColumn
        
        Private columnAge24MonthsMom3MonPartEverBFNo As Global.System.Data.DataColumn
        
        Private columnAge24MonthsMom3MonPartEverBFUn As Global.System.Data.DataColumn
        
        Private columnAge24MonthsMom3MonPartEverBFInComp As Global.System.Data.DataColumn
        
        Private columnAge1Day As Global.System.Data.DataColumn
        
        Private columnAge1DayMom3MonPart As Global.System.Data.DataColumn
        
        Private columnAge2To3Days As Global.System.Data.DataColumn
        
        Private columnAge2To3DaysMom3MonPart As Global.System.Data.DataColumn
        
        Private columnAge4To7Days As Global.System.Data.DataColumn
        
        Private columnAge4To7DaysMom3MonPart As Global.System.Data.DataColumn
        
        Private columnAge2Weeks As Global.System.Data.DataColumn
        
        Private columnAge2WeeksMom3MonPart As Global.System.Data.DataColumn
        
        Private columnAge3Weeks As Global.System.Data.DataColumn
        
        Private columnAge3WeeksMom3MonPart As Global.System.Data.DataColumn
        
        Private columnAge4To8Weeks As Global.System.Data.DataColumn
        
        Private columnAge4To8WeeksMom3MonPart As Global.System.Data.DataColumn
        
        Private columnAge3Months As Global.System.Data.DataColumn
        
        Private columnAge3MonthsMom3MonPart As Global.System.Data.DataColumn
        
        Private columnAge3MonthsStillBF As Global.System.Data.DataColumn
        
        Private columnAge3MonthsStillBFMom3MonPart As Global.System.Data.DataColumn
        
        Private columnInComplete As Global.System.Data.DataColumn
        
        Private columnInCompleteMom3MonPart As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "uspSummaryBreastfeedingStatistics"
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
        Public ReadOnly Property LocalAgencyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocalAgencyID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LocalAgencyDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocalAgencyDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthEverBFYesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthEverBFYes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthEverBFNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthEverBFNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthEverBFUnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthEverBFUn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthEverBFInCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthEverBFInComp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthMom3MonPartEverBFYesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthMom3MonPartEverBFYes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthMom3MonPartEverBFNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthMom3MonPartEverBFNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthMom3MonPartEverBFUnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthMom3MonPartEverBFUn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthMom3MonPartEverBFInCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthMom3MonPartEverBFInComp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthEverBFCurBFYesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthEverBFCurBFYes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthEverBFCurBFNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthEverBFCurBFNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthEverBFCurBFUnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthEverBFCurBFUn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthEverBFCurBFInCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthEverBFCurBFInComp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthMom3MonPartEverBFCurBFYesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthMom3MonPartEverBFCurBFYes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthMom3MonPartEverBFCurBFNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthMom3MonPartEverBFCurBFNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthMom3MonPartEverBFCurBFUnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthMom3MonPartEverBFCurBFUn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3rdMonthMom3MonPartEverBFCurBFInCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3rdMonthMom3MonPartEverBFCurBFInComp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age1YearEverBFCurBFYesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge1YearEverBFCurBFYes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age1YearEverBFCurBFNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge1YearEverBFCurBFNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age1YearEverBFCurBFUnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge1YearEverBFCurBFUn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age1YearEverBFCurBFInCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge1YearEverBFCurBFInComp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age1YearMom3MonPartEverBFCurBFYesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge1YearMom3MonPartEverBFCurBFYes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age1YearMom3MonPartEverBFCurBFNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge1YearMom3MonPartEverBFCurBFNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age1YearMom3MonPartEverBFCurBFUnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge1YearMom3MonPartEverBFCurBFUn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age1YearMom3MonPartEverBFCurBFInCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge1YearMom3MonPartEverBFCurBFInComp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age24MonthsEverBFYesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge24MonthsEverBFYes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age24MonthsEverBFNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge24MonthsEverBFNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age24MonthsEverBFUnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge24MonthsEverBFUn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age24MonthsEverBFInCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge24MonthsEverBFInComp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age24MonthsMom3MonPartEverBFYesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge24MonthsMom3MonPartEverBFYes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age24MonthsMom3MonPartEverBFNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge24MonthsMom3MonPartEverBFNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age24MonthsMom3MonPartEverBFUnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge24MonthsMom3MonPartEverBFUn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age24MonthsMom3MonPartEverBFInCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge24MonthsMom3MonPartEverBFInComp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age1DayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge1Day
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age1DayMom3MonPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge1DayMom3MonPart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age2To3DaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge2To3Days
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age2To3DaysMom3MonPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge2To3DaysMom3MonPart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age4To7DaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge4To7Days
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age4To7DaysMom3MonPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge4To7DaysMom3MonPart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age2WeeksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge2Weeks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age2WeeksMom3MonPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge2WeeksMom3MonPart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3WeeksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3Weeks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3WeeksMom3MonPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3WeeksMom3MonPart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age4To8WeeksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge4To8Weeks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age4To8WeeksMom3MonPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge4To8WeeksMom3MonPart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3MonthsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3Months
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3MonthsMom3MonPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3MonthsMom3MonPart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3MonthsStillBFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3MonthsStillBF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age3MonthsStillBFMom3MonPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge3MonthsStillBFMom3MonPart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInComplete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InCompleteMom3MonPartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInCompleteMom3MonPart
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As uspSummaryBreastfeedingStatisticsRow
            Get
                Return CType(Me.Rows(index),uspSummaryBreastfeedingStatisticsRow)
            End Get
        End Property
        
        Public Event uspSummaryBreastfeedingStatisticsRowChanging As uspSummaryBreastfeedingStatisticsRowChangeEventHandler
        
        Public Event uspSummaryBreastfeedingStatisticsRowChanged As uspSummaryBreastfeedingStatisticsRowChangeEventHandler
        
        Public Event uspSummaryBreastfeedingStatisticsRowDeleting As uspSummaryBreastfeedingStatisticsRowChangeEventHandler
        
        Public Event uspSummaryBreastfeedingStatisticsRowDeleted As uspSummaryBreastfeedingStatisticsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdduspSummaryBreastfeedingStatisticsRow(ByVal row As uspSummaryBreastfeedingStatisticsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdduspSummaryBreastfeedingStatisticsRow( _
                    ByVal LocalAgencyID As String,  _
                    ByVal LocalAgencyDesc As String,  _
                    ByVal Age3rdMonthEverBFYes As Integer,  _
                    ByVal Age3rdMonthEverBFNo As Integer,  _
                    ByVal Age3rdMonthEverBFUn As Integer,  _
                    ByVal Age3rdMonthEverBFInComp As Integer,  _
                    ByVal Age3rdMonthMom3MonPartEverBFYes As Integer,  _
                    ByVal Age3rdMonthMom3MonPartEverBFNo As Integer,  _
                    ByVal Age3rdMonthMom3MonPartEverBFUn As Integer,  _
                    ByVal Age3rdMonthMom3MonPartEverBFInComp As Integer,  _
                    ByVal Age3rdMonthEverBFCurBFYes As Integer,  _
                    ByVal Age3rdMonthEverBFCurBFNo As Integer,  _
                    ByVal Age3rdMonthEverBFCurBFUn As Integer,  _
                    ByVal Age3rdMonthEverBFCurBFInComp As Integer,  _
                    ByVal Age3rdMonthMom3MonPartEverBFCurBFYes As Integer,  _
                    ByVal Age3rdMonthMom3MonPartEverBFCurBFNo As Integer,  _
                    ByVal Age3rdMonthMom3MonPartEverBFCurBFUn As Integer,  _
                    ByVal Age3rdMonthMom3MonPartEverBFCurBFInComp As Integer,  _
                    ByVal Age1YearEverBFCurBFYes As Integer,  _
                    ByVal Age1YearEverBFCurBFNo As Integer,  _
                    ByVal Age1YearEverBFCurBFUn As Integer,  _
                    ByVal Age1YearEverBFCurBFInComp As Integer,  _
                    ByVal Age1YearMom3MonPartEverBFCurBFYes As Integer,  _
                    ByVal Age1YearMom3MonPartEverBFCurBFNo As Integer,  _
                    ByVal Age1YearMom3MonPartEverBFCurBFUn As Integer,  _
                    ByVal Age1YearMom3MonPartEverBFCurBFInComp As Integer,  _
                    ByVal Age24MonthsEverBFYes As Integer,  _
                    ByVal Age24MonthsEverBFNo As Integer,  _
                    ByVal Age24MonthsEverBFUn As Integer,  _
                    ByVal Age24MonthsEverBFInComp As Integer,  _
                    ByVal Age24MonthsMom3MonPartEverBFYes As Integer,  _
                    ByVal Age24MonthsMom3MonPartEverBFNo As Integer,  _
                    ByVal Age24MonthsMom3MonPartEverBFUn As Integer,  _
                    ByVal Age24MonthsMom3MonPartEverBFInComp As Integer,  _
                    ByVal Age1Day As Integer,  _
                    ByVal Age1DayMom3MonPart As Integer,  _
                    ByVal Age2To3Days As Integer,  _
                    ByVal Age2To3DaysMom3MonPart As Integer,  _
                    ByVal Age4To7Days As Integer,  _
                    ByVal Age4To7DaysMom3MonPart As Integer,  _
                    ByVal Age2Weeks As Integer,  _
                    ByVal Age2WeeksMom3MonPart As Integer,  _
                    ByVal Age3Weeks As Integer,  _
                    ByVal Age3WeeksMom3MonPart As Integer,  _
                    ByVal Age4To8Weeks As Integer,  _
                    ByVal Age4To8WeeksMom3MonPart As Integer,  _
                    ByVal Age3Months As Integer,  _
                    ByVal Age3MonthsMom3MonPart As Integer,  _
                    ByVal Age3MonthsStillBF As Integer,  _
                    ByVal Age3MonthsStillBFMom3MonPart As Integer,  _
                    ByVal InComplete As Integer,  _
                    ByVal InCompleteMom3MonPart As Integer) As uspSummaryBreastfeedingStatisticsRow
            Dim rowuspSummaryBreastfeedingStatisticsRow As uspSummaryBreastfeedingStatisticsRow = CType(Me.NewRow,uspSummaryBreastfeedingStatisticsRow)
            Dim columnValuesArray() As Object = New Object() {LocalAgencyID, LocalAgencyDesc, Age3rdMonthEverBFYes, Age3rdMonthEverBFNo, Age3rdMonthEverBFUn, Age3rdMonthEverBFInComp, Age3rdMonthMom3MonPartEverBFYes, Age3rdMonthMom3MonPartEverBFNo, Age3rdMonthMom3MonPartEverBFUn, Age3rdMonthMom3MonPartEverBFInComp, Age3rdMonthEverBFCurBFYes, Age3rdMonthEverBFCurBFNo, Age3rdMonthEverBFCurBFUn, Age3rdMonthEverBFCurBFInComp, Age3rdMonthMom3MonPartEverBFCurBFYes, Age3rdMonthMom3MonPartEverBFCurBFNo, Age3rdMonthMom3MonPartEverBFCurBFUn, Age3rdMonthMom3MonPartEverBFCurBFInComp, Age1YearEverBFCurBFYes, Age1YearEverBFCurBFNo, Age1YearEverBFCurBFUn, Age1YearEverBFCurBFInComp, Age1YearMom3MonPartEverBFCurBFYes, Age1YearMom3MonPartEverBFCurBFNo, Age1YearMom3MonPartEverBFCurBFUn, Age1YearMom3MonPartEverBFCurBFInComp, Age24MonthsEverBFYes, Age24MonthsEverBFNo, Age24MonthsEverBFUn, Age24MonthsEverBFInComp, Age24MonthsMom3MonPartEverBFYes, Age24MonthsMom3MonPartEverBFNo, Age24MonthsMom3MonPartEverBFUn, Age24MonthsMom3MonPartEverBFInComp, Age1Day, Age1DayMom3MonPart, Age2To3Days, Age2To3DaysMom3MonPart, Age4To7Days, Age4To7DaysMom3MonPart, Age2Weeks, Age2WeeksMom3MonPart, Age3Weeks, Age3WeeksMom3MonPart, Age4To8Weeks, Age4To8WeeksMom3MonPart, Age3Months, Age3MonthsMom3MonPart, Age3MonthsStillBF, Age3MonthsStillBFMom3MonPart, InComplete, InCompleteMom3MonPart}
            rowuspSummaryBreastfeedingStatisticsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowuspSummaryBreastfeedingStatisticsRow)
            Return rowuspSummaryBreastfeedingStatisticsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SummaryBreastfeedingStatisticsDataTable = CType(MyBase.Clone,SummaryBreastfeedingStatisticsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SummaryBreastfeedingStatisticsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnLocalAgencyID = MyBase.Columns("LocalAgencyID")
            Me.columnLocalAgencyDesc = MyBase.Columns("LocalAgencyDesc")
            Me.columnAge3rdMonthEverBFYes = MyBase.Columns("Age3rdMonthEverBFYes")
            Me.columnAge3rdMonthEverBFNo = MyBase.Columns("Age3rdMonthEverBFNo")
            Me.columnAge3rdMonthEverBFUn = MyBase.Columns("Age3rdMonthEverBFUn")
            Me.columnAge3rdMonthEverBFInComp = MyBase.Columns("Age3rdMonthEverBFInComp")
            Me.columnAge3rdMonthMom3MonPartEverBFYes = MyBase.Columns("Age3rdMonthMom3MonPartEverBFYes")
            Me.columnAge3rdMonthMom3MonPartEverBFNo = MyBase.Columns("Age3rdMonthMom3MonPartEverBFNo")
            Me.columnAge3rdMonthMom3MonPartEverBFUn = MyBase.Columns("Age3rdMonthMom3MonPartEverBFUn")
            Me.columnAge3rdMonthMom3MonPartEverBFInComp = MyBase.Columns("Age3rdMonthMom3MonPartEverBFInComp")
            Me.columnAge3rdMonthEverBFCurBFYes = MyBase.Columns("Age3rdMonthEverBFCurBFYes")
            Me.columnAge3rdMonthEverBFCurBFNo = MyBase.Columns("Age3rdMonthEverBFCurBFNo")
            Me.columnAge3rdMonthEverBFCurBFUn = MyBase.Columns("Age3rdMonthEverBFCurBFUn")
            Me.columnAge3rdMonthEverBFCurBFInComp = MyBase.Columns("Age3rdMonthEverBFCurBFInComp")
            Me.columnAge3rdMonthMom3MonPartEverBFCurBFYes = MyBase.Columns("Age3rdMonthMom3MonPartEverBFCurBFYes")
            Me.columnAge3rdMonthMom3MonPartEverBFCurBFNo = MyBase.Columns("Age3rdMonthMom3MonPartEverBFCurBFNo")
            Me.columnAge3rdMonthMom3MonPartEverBFCurBFUn = MyBase.Columns("Age3rdMonthMom3MonPartEverBFCurBFUn")
            Me.columnAge3rdMonthMom3MonPartEverBFCurBFInComp = MyBase.Columns("Age3rdMonthMom3MonPartEverBFCurBFInComp")
            Me.columnAge1YearEverBFCurBFYes = MyBase.Columns("Age1YearEverBFCurBFYes")
            Me.columnAge1YearEverBFCurBFNo = MyBase.Columns("Age1YearEverBFCurBFNo")
            Me.columnAge1YearEverBFCurBFUn = MyBase.Columns("Age1YearEverBFCurBFUn")
            Me.columnAge1YearEverBFCurBFInComp = MyBase.Columns("Age1YearEverBFCurBFInComp")
            Me.columnAge1YearMom3MonPartEverBFCurBFYes = MyBase.Columns("Age1YearMom3MonPartEverBFCurBFYes")
            Me.columnAge1YearMom3MonPartEverBFCurBFNo = MyBase.Columns("Age1YearMom3MonPartEverBFCurBFNo")
            Me.columnAge1YearMom3MonPartEverBFCurBFUn = MyBase.Columns("Age1YearMom3MonPartEverBFCurBFUn")
            Me.columnAge1YearMom3MonPartEverBFCurBFInComp = MyBase.Columns("Age1YearMom3MonPartEverBFCurBFInComp")
            Me.columnAge24MonthsEverBFYes = MyBase.Columns("Age24MonthsEverBFYes")
            Me.columnAge24MonthsEverBFNo = MyBase.Columns("Age24MonthsEverBFNo")
            Me.columnAge24MonthsEverBFUn = MyBase.Columns("Age24MonthsEverBFUn")
            Me.columnAge24MonthsEverBFInComp = MyBase.Columns("Age24MonthsEverBFInComp")
            Me.columnAge24MonthsMom3MonPartEverBFYes = MyBase.Columns("Age24MonthsMom3MonPartEverBFYes")
            Me.columnAge24MonthsMom3MonPartEverBFNo = MyBase.Columns("Age24MonthsMom3MonPartEverBFNo")
            Me.columnAge24MonthsMom3MonPartEverBFUn = MyBase.Columns("Age24MonthsMom3MonPartEverBFUn")
            Me.columnAge24MonthsMom3MonPartEverBFInComp = MyBase.Columns("Age24MonthsMom3MonPartEverBFInComp")
            Me.columnAge1Day = MyBase.Columns("Age1Day")
            Me.columnAge1DayMom3MonPart = MyBase.Columns("Age1DayMom3MonPart")
            Me.columnAge2To3Days = MyBase.Columns("Age2To3Days")
            Me.columnAge2To3DaysMom3MonPart = MyBase.Columns("Age2To3DaysMom3MonPart")
            Me.columnAge4To7Days = MyBase.Columns("Age4To7Days")
            Me.columnAge4To7DaysMom3MonPart = MyBase.Columns("Age4To7DaysMom3MonPart")
            Me.columnAge2Weeks = MyBase.Columns("Age2Weeks")
            Me.columnAge2WeeksMom3MonPart = MyBase.Columns("Age2WeeksMom3MonPart")
            Me.columnAge3Weeks = MyBase.Columns("Age3Weeks")
            Me.columnAge3WeeksMom3MonPart = MyBase.Columns("Age3WeeksMom3MonPart")
            Me.columnAge4To8Weeks = MyBase.Columns("Age4To8Weeks")
            Me.columnAge4To8WeeksMom3MonPart = MyBase.Columns("Age4To8WeeksMom3MonPart")
            Me.columnAge3Months = MyBase.Columns("Age3Months")
            Me.columnAge3MonthsMom3MonPart = MyBase.Columns("Age3MonthsMom3MonPart")
            Me.columnAge3MonthsStillBF = MyBase.Columns("Age3MonthsStillBF")
            Me.columnAge3MonthsStillBFMom3MonPart = MyBase.Columns("Age3MonthsStillBFMom3MonPart")
            Me.columnInComplete = MyBase.Columns("InComplete")
            Me.columnInCompleteMom3MonPart = MyBase.Columns("InCompleteMom3MonPart")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnLocalAgencyID = New Global.System.Data.DataColumn("LocalAgencyID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocalAgencyID)
            Me.columnLocalAgencyDesc = New Global.System.Data.DataColumn("LocalAgencyDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocalAgencyDesc)
            Me.columnAge3rdMonthEverBFYes = New Global.System.Data.DataColumn("Age3rdMonthEverBFYes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthEverBFYes)
            Me.columnAge3rdMonthEverBFNo = New Global.System.Data.DataColumn("Age3rdMonthEverBFNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthEverBFNo)
            Me.columnAge3rdMonthEverBFUn = New Global.System.Data.DataColumn("Age3rdMonthEverBFUn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthEverBFUn)
            Me.columnAge3rdMonthEverBFInComp = New Global.System.Data.DataColumn("Age3rdMonthEverBFInComp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthEverBFInComp)
            Me.columnAge3rdMonthMom3MonPartEverBFYes = New Global.System.Data.DataColumn("Age3rdMonthMom3MonPartEverBFYes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthMom3MonPartEverBFYes)
            Me.columnAge3rdMonthMom3MonPartEverBFNo = New Global.System.Data.DataColumn("Age3rdMonthMom3MonPartEverBFNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthMom3MonPartEverBFNo)
            Me.columnAge3rdMonthMom3MonPartEverBFUn = New Global.System.Data.DataColumn("Age3rdMonthMom3MonPartEverBFUn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthMom3MonPartEverBFUn)
            Me.columnAge3rdMonthMom3MonPartEverBFInComp = New Global.System.Data.DataColumn("Age3rdMonthMom3MonPartEverBFInComp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthMom3MonPartEverBFInComp)
            Me.columnAge3rdMonthEverBFCurBFYes = New Global.System.Data.DataColumn("Age3rdMonthEverBFCurBFYes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthEverBFCurBFYes)
            Me.columnAge3rdMonthEverBFCurBFNo = New Global.System.Data.DataColumn("Age3rdMonthEverBFCurBFNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthEverBFCurBFNo)
            Me.columnAge3rdMonthEverBFCurBFUn = New Global.System.Data.DataColumn("Age3rdMonthEverBFCurBFUn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthEverBFCurBFUn)
            Me.columnAge3rdMonthEverBFCurBFInComp = New Global.System.Data.DataColumn("Age3rdMonthEverBFCurBFInComp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthEverBFCurBFInComp)
            Me.columnAge3rdMonthMom3MonPartEverBFCurBFYes = New Global.System.Data.DataColumn("Age3rdMonthMom3MonPartEverBFCurBFYes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthMom3MonPartEverBFCurBFYes)
            Me.columnAge3rdMonthMom3MonPartEverBFCurBFNo = New Global.System.Data.DataColumn("Age3rdMonthMom3MonPartEverBFCurBFNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthMom3MonPartEverBFCurBFNo)
            Me.columnAge3rdMonthMom3MonPartEverBFCurBFUn = New Global.System.Data.DataColumn("Age3rdMonthMom3MonPartEverBFCurBFUn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthMom3MonPartEverBFCurBFUn)
            Me.columnAge3rdMonthMom3MonPartEverBFCurBFInComp = New Global.System.Data.DataColumn("Age3rdMonthMom3MonPartEverBFCurBFInComp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3rdMonthMom3MonPartEverBFCurBFInComp)
            Me.columnAge1YearEverBFCurBFYes = New Global.System.Data.DataColumn("Age1YearEverBFCurBFYes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge1YearEverBFCurBFYes)
            Me.columnAge1YearEverBFCurBFNo = New Global.System.Data.DataColumn("Age1YearEverBFCurBFNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge1YearEverBFCurBFNo)
            Me.columnAge1YearEverBFCurBFUn = New Global.System.Data.DataColumn("Age1YearEverBFCurBFUn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge1YearEverBFCurBFUn)
            Me.columnAge1YearEverBFCurBFInComp = New Global.System.Data.DataColumn("Age1YearEverBFCurBFInComp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge1YearEverBFCurBFInComp)
            Me.columnAge1YearMom3MonPartEverBFCurBFYes = New Global.System.Data.DataColumn("Age1YearMom3MonPartEverBFCurBFYes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge1YearMom3MonPartEverBFCurBFYes)
            Me.columnAge1YearMom3MonPartEverBFCurBFNo = New Global.System.Data.DataColumn("Age1YearMom3MonPartEverBFCurBFNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge1YearMom3MonPartEverBFCurBFNo)
            Me.columnAge1YearMom3MonPartEverBFCurBFUn = New Global.System.Data.DataColumn("Age1YearMom3MonPartEverBFCurBFUn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge1YearMom3MonPartEverBFCurBFUn)
            Me.columnAge1YearMom3MonPartEverBFCurBFInComp = New Global.System.Data.DataColumn("Age1YearMom3MonPartEverBFCurBFInComp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge1YearMom3MonPartEverBFCurBFInComp)
            Me.columnAge24MonthsEverBFYes = New Global.System.Data.DataColumn("Age24MonthsEverBFYes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge24MonthsEverBFYes)
            Me.columnAge24MonthsEverBFNo = New Global.System.Data.DataColumn("Age24MonthsEverBFNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge24MonthsEverBFNo)
            Me.columnAge24MonthsEverBFUn = New Global.System.Data.DataColumn("Age24MonthsEverBFUn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge24MonthsEverBFUn)
            Me.columnAge24MonthsEverBFInComp = New Global.System.Data.DataColumn("Age24MonthsEverBFInComp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge24MonthsEverBFInComp)
            Me.columnAge24MonthsMom3MonPartEverBFYes = New Global.System.Data.DataColumn("Age24MonthsMom3MonPartEverBFYes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge24MonthsMom3MonPartEverBFYes)
            Me.columnAge24MonthsMom3MonPartEverBFNo = New Global.System.Data.DataColumn("Age24MonthsMom3MonPartEverBFNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge24MonthsMom3MonPartEverBFNo)
            Me.columnAge24MonthsMom3MonPartEverBFUn = New Global.System.Data.DataColumn("Age24MonthsMom3MonPartEverBFUn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge24MonthsMom3MonPartEverBFUn)
            Me.columnAge24MonthsMom3MonPartEverBFInComp = New Global.System.Data.DataColumn("Age24MonthsMom3MonPartEverBFInComp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge24MonthsMom3MonPartEverBFInComp)
            Me.columnAge1Day = New Global.System.Data.DataColumn("Age1Day", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge1Day)
            Me.columnAge1DayMom3MonPart = New Global.System.Data.DataColumn("Age1DayMom3MonPart", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge1DayMom3MonPart)
            Me.columnAge2To3Days = New Global.System.Data.DataColumn("Age2To3Days", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge2To3Days)
            Me.columnAge2To3DaysMom3MonPart = New Global.System.Data.DataColumn("Age2To3DaysMom3MonPart", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge2To3DaysMom3MonPart)
            Me.columnAge4To7Days = New Global.System.Data.DataColumn("Age4To7Days", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge4To7Days)
            Me.columnAge4To7DaysMom3MonPart = New Global.System.Data.DataColumn("Age4To7DaysMom3MonPart", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge4To7DaysMom3MonPart)
            Me.columnAge2Weeks = New Global.System.Data.DataColumn("Age2Weeks", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge2Weeks)
            Me.columnAge2WeeksMom3MonPart = New Global.System.Data.DataColumn("Age2WeeksMom3MonPart", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge2WeeksMom3MonPart)
            Me.columnAge3Weeks = New Global.System.Data.DataColumn("Age3Weeks", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3Weeks)
            Me.columnAge3WeeksMom3MonPart = New Global.System.Data.DataColumn("Age3WeeksMom3MonPart", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3WeeksMom3MonPart)
            Me.columnAge4To8Weeks = New Global.System.Data.DataColumn("Age4To8Weeks", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge4To8Weeks)
            Me.columnAge4To8WeeksMom3MonPart = New Global.System.Data.DataColumn("Age4To8WeeksMom3MonPart", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge4To8WeeksMom3MonPart)
            Me.columnAge3Months = New Global.System.Data.DataColumn("Age3Months", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3Months)
            Me.columnAge3MonthsMom3MonPart = New Global.System.Data.DataColumn("Age3MonthsMom3MonPart", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3MonthsMom3MonPart)
            Me.columnAge3MonthsStillBF = New Global.System.Data.DataColumn("Age3MonthsStillBF", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3MonthsStillBF)
            Me.columnAge3MonthsStillBFMom3MonPart = New Global.System.Data.DataColumn("Age3MonthsStillBFMom3MonPart", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge3MonthsStillBFMom3MonPart)
            Me.columnInComplete = New Global.System.Data.DataColumn("InComplete", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInComplete)
            Me.columnInCompleteMom3MonPart = New Global.System.Data.DataColumn("InCompleteMom3MonPart", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInCompleteMom3MonPart)
            Me.columnLocalAgencyID.MaxLength = 3
            Me.columnLocalAgencyDesc.MaxLength = 50
            Me.columnAge3rdMonthEverBFYes.ReadOnly = true
            Me.columnAge3rdMonthEverBFNo.ReadOnly = true
            Me.columnAge3rdMonthEverBFUn.ReadOnly = true
            Me.columnAge3rdMonthEverBFInComp.ReadOnly = true
            Me.columnAge3rdMonthMom3MonPartEverBFYes.ReadOnly = true
            Me.columnAge3rdMonthMom3MonPartEverBFNo.ReadOnly = true
            Me.columnAge3rdMonthMom3MonPartEverBFUn.ReadOnly = true
            Me.columnAge3rdMonthMom3MonPartEverBFInComp.ReadOnly = true
            Me.columnAge3rdMonthEverBFCurBFYes.ReadOnly = true
            Me.columnAge3rdMonthEverBFCurBFNo.ReadOnly = true
            Me.columnAge3rdMonthEverBFCurBFUn.ReadOnly = true
            Me.columnAge3rdMonthEverBFCurBFInComp.ReadOnly = true
            Me.columnAge3rdMonthMom3MonPartEverBFCurBFYes.ReadOnly = true
            Me.columnAge3rdMonthMom3MonPartEverBFCurBFNo.ReadOnly = true
            Me.columnAge3rdMonthMom3MonPartEverBFCurBFUn.ReadOnly = true
            Me.columnAge3rdMonthMom3MonPartEverBFCurBFInComp.ReadOnly = true
            Me.columnAge1YearEverBFCurBFYes.ReadOnly = true
            Me.columnAge1YearEverBFCurBFNo.ReadOnly = true
            Me.columnAge1YearEverBFCurBFUn.ReadOnly = true
            Me.columnAge1YearEverBFCurBFInComp.ReadOnly = true
            Me.columnAge1YearMom3MonPartEverBFCurBFYes.ReadOnly = true
            Me.columnAge1YearMom3MonPartEverBFCurBFNo.ReadOnly = true
            Me.columnAge1YearMom3MonPartEverBFCurBFUn.ReadOnly = true
            Me.columnAge1YearMom3MonPartEverBFCurBFInComp.ReadOnly = true
            Me.columnAge24MonthsEverBFYes.ReadOnly = true
            Me.columnAge24MonthsEverBFNo.ReadOnly = true
            Me.columnAge24MonthsEverBFUn.ReadOnly = true
            Me.columnAge24MonthsEverBFInComp.ReadOnly = true
            Me.columnAge24MonthsMom3MonPartEverBFYes.ReadOnly = true
            Me.columnAge24MonthsMom3MonPartEverBFNo.ReadOnly = true
            Me.columnAge24MonthsMom3MonPartEverBFUn.ReadOnly = true
            Me.columnAge24MonthsMom3MonPartEverBFInComp.ReadOnly = true
            Me.columnAge1Day.ReadOnly = true
            Me.columnAge1DayMom3MonPart.ReadOnly = true
            Me.columnAge2To3Days.ReadOnly = true
            Me.columnAge2To3DaysMom3MonPart.ReadOnly = true
            Me.columnAge4To7Days.ReadOnly = true
            Me.columnAge4To7DaysMom3MonPart.ReadOnly = true
            Me.columnAge2Weeks.ReadOnly = true
            Me.columnAge2WeeksMom3MonPart.ReadOnly = true
            Me.columnAge3Weeks.ReadOnly = true
            Me.columnAge3WeeksMom3MonPart.ReadOnly = true
            Me.columnAge4To8Weeks.ReadOnly = true
            Me.columnAge4To8WeeksMom3MonPart.ReadOnly = true
            Me.columnAge3Months.ReadOnly = true
            Me.columnAge3MonthsMom3MonPart.ReadOnly = true
            Me.columnAge3MonthsStillBF.ReadOnly = true
            Me.columnAge3MonthsStillBFMom3MonPart.ReadOnly = true
            Me.columnInComplete.ReadOnly = true
            Me.columnInCompleteMom3MonPart.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewuspSummaryBreastfeedingStatisticsRow() As uspSummaryBreastfeedingStatisticsRow
            Return CType(Me.NewRow,uspSummaryBreastfeedingStatisticsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uspSummaryBreastfeedingStatisticsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uspSummaryBreastfeedingStatisticsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent uspSummaryBreastfeedingStatisticsRowChanged(Me, New uspSummaryBreastfeedingStatisticsRowChangeEvent(CType(e.Row,uspSummaryBreastfeedingStatisticsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent uspSummaryBreastfeedingStatisticsRowChanging(Me, New uspSummaryBreastfeedingStatisticsRowChangeEvent(CType(e.Row,uspSummaryBreastfeedingStatisticsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent uspSummaryBreastfeedingStatisticsRowDeleted(Me, New uspSummaryBreastfeedingStatisticsRowChangeEvent(CType(e.Row,uspSummaryBreastfeedingStatisticsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent uspSummaryBreastfeedingStatisticsRowDeleting(Me, New uspSummaryBreastfeedingStatisticsRowChangeEvent(CType(e.Row,uspSummaryBreastfeedingStatisticsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveuspSummaryBreastfeedingStatisticsRow(ByVal row As uspSummaryBreastfeedingStatisticsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsSummaryBreastfeedingStatistics = New dsSummaryBreastfeedingStatistics
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SummaryBreastfeedingStatisticsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Public Class uspSummaryBreastfeedingStatisticsRow
        Inherits Global.System.Data.DataRow
        
        Private tableSummaryBreastfeedingStatistics As SummaryBreastfeedingStatisticsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSummaryBreastfeedingStatistics = CType(Me.Table,SummaryBreastfeedingStatisticsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocalAgencyID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.LocalAgencyIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocalAgencyID' in table 'uspSummaryBreastfeedingStatistics' is" & _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.LocalAgencyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocalAgencyDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.LocalAgencyDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocalAgencyDesc' in table 'uspSummaryBreastfeedingStatistics' " & _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.LocalAgencyDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthEverBFYes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFYesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthEverBFYes' in table 'uspSummaryBreastfeedingStatist"& _ 
                            "ics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFYesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthEverBFNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthEverBFNo' in table 'uspSummaryBreastfeedingStatisti"& _ 
                            "cs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthEverBFUn() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFUnColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthEverBFUn' in table 'uspSummaryBreastfeedingStatisti"& _ 
                            "cs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFUnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthEverBFInComp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFInCompColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthEverBFInComp' in table 'uspSummaryBreastfeedingStat"& _ 
                            "istics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFInCompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthMom3MonPartEverBFYes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFYesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthMom3MonPartEverBFYes' in table 'uspSummaryBreastfeed"& _ 
                            "ingStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFYesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthMom3MonPartEverBFNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthMom3MonPartEverBFNo' in table 'uspSummaryBreastfeedi"& _ 
                            "ngStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthMom3MonPartEverBFUn() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFUnColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthMom3MonPartEverBFUn' in table 'uspSummaryBreastfeedi"& _ 
                            "ngStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFUnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthMom3MonPartEverBFInComp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFInCompColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthMom3MonPartEverBFInComp' in table 'uspSummaryBreastfe"& _ 
                            "edingStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFInCompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthEverBFCurBFYes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFYesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthEverBFCurBFYes' in table 'uspSummaryBreastfeedingSta"& _ 
                            "tistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFYesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthEverBFCurBFNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthEverBFCurBFNo' in table 'uspSummaryBreastfeedingStat"& _ 
                            "istics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthEverBFCurBFUn() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFUnColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthEverBFCurBFUn' in table 'uspSummaryBreastfeedingStat"& _ 
                            "istics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFUnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthEverBFCurBFInComp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFInCompColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthEverBFCurBFInComp' in table 'uspSummaryBreastfeeding"& _ 
                            "Statistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFInCompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthMom3MonPartEverBFCurBFYes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFYesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthMom3MonPartEverBFCurBFYes' in table 'uspSummaryBreast"& _ 
                            "feedingStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFYesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthMom3MonPartEverBFCurBFNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthMom3MonPartEverBFCurBFNo' in table 'uspSummaryBreastfe"& _ 
                            "edingStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthMom3MonPartEverBFCurBFUn() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFUnColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthMom3MonPartEverBFCurBFUn' in table 'uspSummaryBreastfe"& _ 
                            "edingStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFUnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3rdMonthMom3MonPartEverBFCurBFInComp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFInCompColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3rdMonthMom3MonPartEverBFCurBFInComp' in table 'uspSummaryBreas"& _ 
                            "tfeedingStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFInCompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age1YearEverBFCurBFYes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFYesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age1YearEverBFCurBFYes' in table 'uspSummaryBreastfeedingStatis"& _ 
                            "tics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFYesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age1YearEverBFCurBFNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age1YearEverBFCurBFNo' in table 'uspSummaryBreastfeedingStatisti"& _ 
                            "cs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age1YearEverBFCurBFUn() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFUnColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age1YearEverBFCurBFUn' in table 'uspSummaryBreastfeedingStatisti"& _ 
                            "cs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFUnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age1YearEverBFCurBFInComp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFInCompColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age1YearEverBFCurBFInComp' in table 'uspSummaryBreastfeeding"& _ 
                            "Statistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFInCompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age1YearMom3MonPartEverBFCurBFYes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFYesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age1YearMom3MonPartEverBFCurBFYes' in table 'uspSummaryBreastfee"& _ 
                            "dingStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFYesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age1YearMom3MonPartEverBFCurBFNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age1YearMom3MonPartEverBFCurBFNo' in table 'uspSummaryBreastfeed"& _ 
                            "ingStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age1YearMom3MonPartEverBFCurBFUn() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFUnColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age1YearMom3MonPartEverBFCurBFUn' in table 'uspSummaryBreastfeed"& _ 
                            "ingStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFUnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age1YearMom3MonPartEverBFCurBFInComp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFInCompColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age1YearMom3MonPartEverBFCurBFInComp' in table 'uspSummaryBreast"& _ 
                            "feedingStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFInCompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age24MonthsEverBFYes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFYesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age24MonthsEverBFYes' in table 'uspSummaryBreastfeedingStatistic"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFYesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age24MonthsEverBFNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age24MonthsEverBFNo' in table 'uspSummaryBreastfeedingStatistic"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age24MonthsEverBFUn() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFUnColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age24MonthsEverBFUn' in table 'uspSummaryBreastfeedingStatistic"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFUnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age24MonthsEverBFInComp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFInCompColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age24MonthsEverBFInComp' in table 'uspSummaryBreastfeedingStati"& _ 
                            "stics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFInCompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age24MonthsMom3MonPartEverBFYes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFYesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age24MonthsMom3MonPartEverBFYes' in table 'uspSummaryBreastfeedi"& _ 
                            "ngStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFYesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age24MonthsMom3MonPartEverBFNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age24MonthsMom3MonPartEverBFNo' in table 'uspSummaryBreastfeedi"& _ 
                            "ngStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age24MonthsMom3MonPartEverBFUn() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFUnColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age24MonthsMom3MonPartEverBFUn' in table 'uspSummaryBreastfeedi"& _ 
                            "ngStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFUnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age24MonthsMom3MonPartEverBFInComp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFInCompColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age24MonthsMom3MonPartEverBFInComp' in table 'uspSummaryBreastfe"& _ 
                            "edingStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFInCompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age1Day() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age1DayColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age1Day' in table 'uspSummaryBreastfeedingStatistics' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age1DayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age1DayMom3MonPart() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age1DayMom3MonPartColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age1DayMom3MonPart' in table 'uspSummaryBreastfeedingStatistic"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age1DayMom3MonPartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age2To3Days() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age2To3DaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age2To3Days' in table 'uspSummaryBreastfeedingStatistics' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age2To3DaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age2To3DaysMom3MonPart() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age2To3DaysMom3MonPartColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age2To3DaysMom3MonPart' in table 'uspSummaryBreastfeedingSt"& _ 
                            "atistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age2To3DaysMom3MonPartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age4To7Days() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age4To7DaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age4To7Days' in table 'uspSummaryBreastfeedingStatistics' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age4To7DaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age4To7DaysMom3MonPart() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age4To7DaysMom3MonPartColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age4To7DaysMom3MonPart' in table 'uspSummaryBreastfeedingStat"& _ 
                            "istics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age4To7DaysMom3MonPartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age2Weeks() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age2WeeksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age2Weeks' in table 'uspSummaryBreastfeedingStatistics' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age2WeeksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age2WeeksMom3MonPart() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age2WeeksMom3MonPartColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age2WeeksMom3MonPart' in table 'uspSummaryBreastfeedingStatis"& _ 
                            "tics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age2WeeksMom3MonPartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3Weeks() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3WeeksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3Weeks' in table 'uspSummaryBreastfeedingStatistics' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3WeeksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3WeeksMom3MonPart() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3WeeksMom3MonPartColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3WeeksMom3MonPart' in table 'uspSummaryBreastfeedingStatis"& _ 
                            "tics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3WeeksMom3MonPartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age4To8Weeks() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age4To8WeeksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age4To8Weeks' in table 'uspSummaryBreastfeedingStatistics' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age4To8WeeksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age4To8WeeksMom3MonPart() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age4To8WeeksMom3MonPartColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age4To8WeeksMom3MonPart' in table 'uspSummaryBreastfeedingStat"& _ 
                            "istics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age4To8WeeksMom3MonPartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3Months() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3MonthsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3Months' in table 'uspSummaryBreastfeedingStatistics' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3MonthsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3MonthsMom3MonPart() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3MonthsMom3MonPartColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3MonthsMom3MonPart' in table 'uspSummaryBreastfeedingStatis"& _ 
                            "tics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3MonthsMom3MonPartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3MonthsStillBF() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3MonthsStillBFColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3MonthsStillBF' in table 'uspSummaryBreastfeedingStatistics'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3MonthsStillBFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age3MonthsStillBFMom3MonPart() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.Age3MonthsStillBFMom3MonPartColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age3MonthsStillBFMom3MonPart' in table 'uspSummaryBreastfeeding"& _ 
                            "Statistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.Age3MonthsStillBFMom3MonPartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InComplete() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.InCompleteColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InComplete' in table 'uspSummaryBreastfeedingStatistics' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.InCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InCompleteMom3MonPart() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummaryBreastfeedingStatistics.InCompleteMom3MonPartColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InCompleteMom3MonPart' in table 'uspSummaryBreastfeedingStatis"& _ 
                            "tics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummaryBreastfeedingStatistics.InCompleteMom3MonPartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocalAgencyIDNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.LocalAgencyIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocalAgencyIDNull()
            Me(Me.tableSummaryBreastfeedingStatistics.LocalAgencyIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocalAgencyDescNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.LocalAgencyDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocalAgencyDescNull()
            Me(Me.tableSummaryBreastfeedingStatistics.LocalAgencyDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthEverBFYesNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFYesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthEverBFYesNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFYesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthEverBFNoNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthEverBFNoNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthEverBFUnNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFUnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthEverBFUnNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFUnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthEverBFInCompNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFInCompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthEverBFInCompNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFInCompColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthMom3MonPartEverBFYesNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFYesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthMom3MonPartEverBFYesNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFYesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthMom3MonPartEverBFNoNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthMom3MonPartEverBFNoNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthMom3MonPartEverBFUnNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFUnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthMom3MonPartEverBFUnNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFUnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthMom3MonPartEverBFInCompNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFInCompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthMom3MonPartEverBFInCompNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFInCompColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthEverBFCurBFYesNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFYesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthEverBFCurBFYesNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFYesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthEverBFCurBFNoNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthEverBFCurBFNoNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthEverBFCurBFUnNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFUnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthEverBFCurBFUnNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFUnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthEverBFCurBFInCompNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFInCompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthEverBFCurBFInCompNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthEverBFCurBFInCompColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthMom3MonPartEverBFCurBFYesNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFYesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthMom3MonPartEverBFCurBFYesNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFYesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthMom3MonPartEverBFCurBFNoNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthMom3MonPartEverBFCurBFNoNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthMom3MonPartEverBFCurBFUnNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFUnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthMom3MonPartEverBFCurBFUnNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFUnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3rdMonthMom3MonPartEverBFCurBFInCompNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFInCompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3rdMonthMom3MonPartEverBFCurBFInCompNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3rdMonthMom3MonPartEverBFCurBFInCompColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge1YearEverBFCurBFYesNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFYesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge1YearEverBFCurBFYesNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFYesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge1YearEverBFCurBFNoNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge1YearEverBFCurBFNoNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge1YearEverBFCurBFUnNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFUnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge1YearEverBFCurBFUnNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFUnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge1YearEverBFCurBFInCompNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFInCompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge1YearEverBFCurBFInCompNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age1YearEverBFCurBFInCompColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge1YearMom3MonPartEverBFCurBFYesNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFYesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge1YearMom3MonPartEverBFCurBFYesNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFYesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge1YearMom3MonPartEverBFCurBFNoNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge1YearMom3MonPartEverBFCurBFNoNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge1YearMom3MonPartEverBFCurBFUnNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFUnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge1YearMom3MonPartEverBFCurBFUnNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFUnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge1YearMom3MonPartEverBFCurBFInCompNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFInCompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge1YearMom3MonPartEverBFCurBFInCompNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age1YearMom3MonPartEverBFCurBFInCompColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge24MonthsEverBFYesNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFYesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge24MonthsEverBFYesNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFYesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge24MonthsEverBFNoNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge24MonthsEverBFNoNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge24MonthsEverBFUnNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFUnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge24MonthsEverBFUnNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFUnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge24MonthsEverBFInCompNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFInCompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge24MonthsEverBFInCompNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsEverBFInCompColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge24MonthsMom3MonPartEverBFYesNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFYesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge24MonthsMom3MonPartEverBFYesNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFYesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge24MonthsMom3MonPartEverBFNoNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge24MonthsMom3MonPartEverBFNoNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge24MonthsMom3MonPartEverBFUnNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFUnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge24MonthsMom3MonPartEverBFUnNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFUnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge24MonthsMom3MonPartEverBFInCompNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFInCompColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge24MonthsMom3MonPartEverBFInCompNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age24MonthsMom3MonPartEverBFInCompColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge1DayNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age1DayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge1DayNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age1DayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge1DayMom3MonPartNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age1DayMom3MonPartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge1DayMom3MonPartNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age1DayMom3MonPartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge2To3DaysNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age2To3DaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge2To3DaysNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age2To3DaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge2To3DaysMom3MonPartNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age2To3DaysMom3MonPartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge2To3DaysMom3MonPartNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age2To3DaysMom3MonPartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge4To7DaysNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age4To7DaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge4To7DaysNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age4To7DaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge4To7DaysMom3MonPartNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age4To7DaysMom3MonPartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge4To7DaysMom3MonPartNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age4To7DaysMom3MonPartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge2WeeksNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age2WeeksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge2WeeksNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age2WeeksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge2WeeksMom3MonPartNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age2WeeksMom3MonPartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge2WeeksMom3MonPartNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age2WeeksMom3MonPartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3WeeksNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3WeeksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3WeeksNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3WeeksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3WeeksMom3MonPartNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3WeeksMom3MonPartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3WeeksMom3MonPartNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3WeeksMom3MonPartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge4To8WeeksNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age4To8WeeksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge4To8WeeksNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age4To8WeeksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge4To8WeeksMom3MonPartNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age4To8WeeksMom3MonPartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge4To8WeeksMom3MonPartNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age4To8WeeksMom3MonPartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3MonthsNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3MonthsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3MonthsNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3MonthsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3MonthsMom3MonPartNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3MonthsMom3MonPartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3MonthsMom3MonPartNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3MonthsMom3MonPartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3MonthsStillBFNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3MonthsStillBFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3MonthsStillBFNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3MonthsStillBFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge3MonthsStillBFMom3MonPartNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.Age3MonthsStillBFMom3MonPartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge3MonthsStillBFMom3MonPartNull()
            Me(Me.tableSummaryBreastfeedingStatistics.Age3MonthsStillBFMom3MonPartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInCompleteNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.InCompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInCompleteNull()
            Me(Me.tableSummaryBreastfeedingStatistics.InCompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInCompleteMom3MonPartNull() As Boolean
            Return Me.IsNull(Me.tableSummaryBreastfeedingStatistics.InCompleteMom3MonPartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInCompleteMom3MonPartNull()
            Me(Me.tableSummaryBreastfeedingStatistics.InCompleteMom3MonPartColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class uspSummaryBreastfeedingStatisticsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As uspSummaryBreastfeedingStatisticsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As uspSummaryBreastfeedingStatisticsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As uspSummaryBreastfeedingStatisticsRow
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
