Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsNutritionalRiskFactorAtCertByCat"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsNutritionalRiskFactorAtCertByCat
    Inherits Global.System.Data.DataSet

    Private tableNutritionalRiskFactorAtCertByCategory As NutritionalRiskFactorAtCertByCategoryDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("NutritionalRiskFactorAtCertByCategory")) Is Nothing) Then
                MyBase.Tables.Add(New NutritionalRiskFactorAtCertByCategoryDataTable(ds.Tables("NutritionalRiskFactorAtCertByCategory")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property NutritionalRiskFactorAtCertByCategory() As NutritionalRiskFactorAtCertByCategoryDataTable
        Get
            Return Me.tableNutritionalRiskFactorAtCertByCategory
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsNutritionalRiskFactorAtCertByCat = CType(MyBase.Clone, dsNutritionalRiskFactorAtCertByCat)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("NutritionalRiskFactorAtCertByCategory")) Is Nothing) Then
                MyBase.Tables.Add(New NutritionalRiskFactorAtCertByCategoryDataTable(ds.Tables("NutritionalRiskFactorAtCertByCategory")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableNutritionalRiskFactorAtCertByCategory = CType(MyBase.Tables("NutritionalRiskFactorAtCertByCategory"), NutritionalRiskFactorAtCertByCategoryDataTable)
        If (initTable = True) Then
            If (Not (Me.tableNutritionalRiskFactorAtCertByCategory) Is Nothing) Then
                Me.tableNutritionalRiskFactorAtCertByCategory.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "dsNutritionalRiskFactorAtCertByCat"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsNutritionalRiskFactorAtCertByCat.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableNutritionalRiskFactorAtCertByCategory = New NutritionalRiskFactorAtCertByCategoryDataTable()
        MyBase.Tables.Add(Me.tableNutritionalRiskFactorAtCertByCategory)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeNutritionalRiskFactorAtCertByCategory() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsNutritionalRiskFactorAtCertByCat = New dsNutritionalRiskFactorAtCertByCat()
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
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    Public Delegate Sub NutritionalRiskFactorAtCertByCategoryRowChangeEventHandler(ByVal sender As Object, ByVal e As NutritionalRiskFactorAtCertByCategoryRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class NutritionalRiskFactorAtCertByCategoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of NutritionalRiskFactorAtCertByCategoryRow)

        Private columnAgencyId As Global.System.Data.DataColumn

        Private columnAgencyName As Global.System.Data.DataColumn

        Private columnRISKFACTORID As Global.System.Data.DataColumn

        Private columnPREGNANT As Global.System.Data.DataColumn

        Private columnNonBREASTFEEDING As Global.System.Data.DataColumn

        Private columnBREASTFEEDING As Global.System.Data.DataColumn

        Private columnINFANTS As Global.System.Data.DataColumn

        Private columnonethree As Global.System.Data.DataColumn

        Private columnthreefive As Global.System.Data.DataColumn

        Private columnASIANCount As Global.System.Data.DataColumn

        Private columnHispanicCount As Global.System.Data.DataColumn

        Private columnBlackCount As Global.System.Data.DataColumn

        Private columnWhiteCount As Global.System.Data.DataColumn

        Private columnOTHER As Global.System.Data.DataColumn

        Private columnIndianCount As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "NutritionalRiskFactorAtCertByCategory"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AgencyIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyId
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AgencyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property RISKFACTORIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRISKFACTORID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PREGNANTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPREGNANT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NonBREASTFEEDINGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonBREASTFEEDING
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property BREASTFEEDINGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBREASTFEEDING
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property INFANTSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINFANTS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property onethreeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnonethree
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property threefiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnthreefive
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ASIANCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASIANCount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property HispanicCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHispanicCount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property BlackCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBlackCount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property WhiteCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWhiteCount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OTHERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOTHER
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property IndianCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndianCount
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As NutritionalRiskFactorAtCertByCategoryRow
            Get
                Return CType(Me.Rows(index), NutritionalRiskFactorAtCertByCategoryRow)
            End Get
        End Property

        Public Event NutritionalRiskFactorAtCertByCategoryRowChanging As NutritionalRiskFactorAtCertByCategoryRowChangeEventHandler

        Public Event NutritionalRiskFactorAtCertByCategoryRowChanged As NutritionalRiskFactorAtCertByCategoryRowChangeEventHandler

        Public Event NutritionalRiskFactorAtCertByCategoryRowDeleting As NutritionalRiskFactorAtCertByCategoryRowChangeEventHandler

        Public Event NutritionalRiskFactorAtCertByCategoryRowDeleted As NutritionalRiskFactorAtCertByCategoryRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddNutritionalRiskFactorAtCertByCategoryRow(ByVal row As NutritionalRiskFactorAtCertByCategoryRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddNutritionalRiskFactorAtCertByCategoryRow(ByVal AgencyId As String, ByVal AgencyName As String, ByVal RISKFACTORID As String, ByVal PREGNANT As Integer, ByVal NonBREASTFEEDING As Integer, ByVal BREASTFEEDING As Integer, ByVal INFANTS As Integer, ByVal onethree As Integer, ByVal threefive As Integer, ByVal ASIANCount As Integer, ByVal HispanicCount As Integer, ByVal BlackCount As Integer, ByVal WhiteCount As Integer, ByVal OTHER As Integer, ByVal IndianCount As Integer) As NutritionalRiskFactorAtCertByCategoryRow
            Dim rowNutritionalRiskFactorAtCertByCategoryRow As NutritionalRiskFactorAtCertByCategoryRow = CType(Me.NewRow, NutritionalRiskFactorAtCertByCategoryRow)
            Dim columnValuesArray() As Object = New Object() {AgencyId, AgencyName, RISKFACTORID, PREGNANT, NonBREASTFEEDING, BREASTFEEDING, INFANTS, onethree, threefive, ASIANCount, HispanicCount, BlackCount, WhiteCount, OTHER, IndianCount}
            rowNutritionalRiskFactorAtCertByCategoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowNutritionalRiskFactorAtCertByCategoryRow)
            Return rowNutritionalRiskFactorAtCertByCategoryRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NutritionalRiskFactorAtCertByCategoryDataTable = CType(MyBase.Clone, NutritionalRiskFactorAtCertByCategoryDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NutritionalRiskFactorAtCertByCategoryDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnAgencyId = MyBase.Columns("AgencyId")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnRISKFACTORID = MyBase.Columns("RISKFACTORID")
            Me.columnPREGNANT = MyBase.Columns("PREGNANT")
            Me.columnNonBREASTFEEDING = MyBase.Columns("NonBREASTFEEDING")
            Me.columnBREASTFEEDING = MyBase.Columns("BREASTFEEDING")
            Me.columnINFANTS = MyBase.Columns("INFANTS")
            Me.columnonethree = MyBase.Columns("onethree")
            Me.columnthreefive = MyBase.Columns("threefive")
            Me.columnASIANCount = MyBase.Columns("ASIANCount")
            Me.columnHispanicCount = MyBase.Columns("HispanicCount")
            Me.columnBlackCount = MyBase.Columns("BlackCount")
            Me.columnWhiteCount = MyBase.Columns("WhiteCount")
            Me.columnOTHER = MyBase.Columns("OTHER")
            Me.columnIndianCount = MyBase.Columns("IndianCount")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnAgencyId = New Global.System.Data.DataColumn("AgencyId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyId)
            Me.columnAgencyName = New Global.System.Data.DataColumn("AgencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyName)
            Me.columnRISKFACTORID = New Global.System.Data.DataColumn("RISKFACTORID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRISKFACTORID)
            Me.columnPREGNANT = New Global.System.Data.DataColumn("PREGNANT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPREGNANT)
            Me.columnNonBREASTFEEDING = New Global.System.Data.DataColumn("NonBREASTFEEDING", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonBREASTFEEDING)
            Me.columnBREASTFEEDING = New Global.System.Data.DataColumn("BREASTFEEDING", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBREASTFEEDING)
            Me.columnINFANTS = New Global.System.Data.DataColumn("INFANTS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINFANTS)
            Me.columnonethree = New Global.System.Data.DataColumn("onethree", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnonethree)
            Me.columnthreefive = New Global.System.Data.DataColumn("threefive", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnthreefive)
            Me.columnASIANCount = New Global.System.Data.DataColumn("ASIANCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASIANCount)
            Me.columnHispanicCount = New Global.System.Data.DataColumn("HispanicCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHispanicCount)
            Me.columnBlackCount = New Global.System.Data.DataColumn("BlackCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBlackCount)
            Me.columnWhiteCount = New Global.System.Data.DataColumn("WhiteCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWhiteCount)
            Me.columnOTHER = New Global.System.Data.DataColumn("OTHER", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOTHER)
            Me.columnIndianCount = New Global.System.Data.DataColumn("IndianCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndianCount)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewNutritionalRiskFactorAtCertByCategoryRow() As NutritionalRiskFactorAtCertByCategoryRow
            Return CType(Me.NewRow, NutritionalRiskFactorAtCertByCategoryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NutritionalRiskFactorAtCertByCategoryRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NutritionalRiskFactorAtCertByCategoryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.NutritionalRiskFactorAtCertByCategoryRowChangedEvent) Is Nothing) Then
                RaiseEvent NutritionalRiskFactorAtCertByCategoryRowChanged(Me, New NutritionalRiskFactorAtCertByCategoryRowChangeEvent(CType(e.Row, NutritionalRiskFactorAtCertByCategoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.NutritionalRiskFactorAtCertByCategoryRowChangingEvent) Is Nothing) Then
                RaiseEvent NutritionalRiskFactorAtCertByCategoryRowChanging(Me, New NutritionalRiskFactorAtCertByCategoryRowChangeEvent(CType(e.Row, NutritionalRiskFactorAtCertByCategoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.NutritionalRiskFactorAtCertByCategoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent NutritionalRiskFactorAtCertByCategoryRowDeleted(Me, New NutritionalRiskFactorAtCertByCategoryRowChangeEvent(CType(e.Row, NutritionalRiskFactorAtCertByCategoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.NutritionalRiskFactorAtCertByCategoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent NutritionalRiskFactorAtCertByCategoryRowDeleting(Me, New NutritionalRiskFactorAtCertByCategoryRowChangeEvent(CType(e.Row, NutritionalRiskFactorAtCertByCategoryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveNutritionalRiskFactorAtCertByCategoryRow(ByVal row As NutritionalRiskFactorAtCertByCategoryRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsNutritionalRiskFactorAtCertByCat = New dsNutritionalRiskFactorAtCertByCat()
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
            attribute2.FixedValue = "NutritionalRiskFactorAtCertByCategoryDataTable"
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
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function

        Private Sub NutritionalRiskFactorAtCertByCategoryDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.PREGNANTColumn.ColumnName) Then
                Return
            End If
        End Sub

    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class NutritionalRiskFactorAtCertByCategoryRow
        Inherits Global.System.Data.DataRow

        Private tableNutritionalRiskFactorAtCertByCategory As NutritionalRiskFactorAtCertByCategoryDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNutritionalRiskFactorAtCertByCategory = CType(Me.Table, NutritionalRiskFactorAtCertByCategoryDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyId() As String
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.AgencyIdColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyId' in table 'NutritionalRiskFactorAtCertByCategory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.AgencyIdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AgencyName() As String
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.AgencyNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyName' in table 'NutritionalRiskFactorAtCertByCategory'" & _
                            " is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.AgencyNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RISKFACTORID() As String
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.RISKFACTORIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RISKFACTORID' in table 'NutritionalRiskFactorAtCertByCategory'" & _
                            " is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.RISKFACTORIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PREGNANT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.PREGNANTColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PREGNANT' in table 'NutritionalRiskFactorAtCertByCategory' is" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.PREGNANTColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property NonBREASTFEEDING() As Integer
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.NonBREASTFEEDINGColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonBREASTFEEDING' in table 'NutritionalRiskFactorAtCertByCateg" & _
                            "ory' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.NonBREASTFEEDINGColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BREASTFEEDING() As Integer
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.BREASTFEEDINGColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BREASTFEEDING' in table 'NutritionalRiskFactorAtCertByCategory'" & _
                            " is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.BREASTFEEDINGColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property INFANTS() As Integer
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.INFANTSColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'INFANTS' in table 'NutritionalRiskFactorAtCertByCategory' is D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.INFANTSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property onethree() As Integer
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.onethreeColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'onethree' in table 'NutritionalRiskFactorAtCertByCategory' is " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.onethreeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property threefive() As Integer
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.threefiveColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'threefive' in table 'NutritionalRiskFactorAtCertByCategory' is " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.threefiveColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ASIANCount() As Integer
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.ASIANCountColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASIANCount' in table 'NutritionalRiskFactorAtCertByCategory' i" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.ASIANCountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property HispanicCount() As Integer
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.HispanicCountColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HispanicCount' in table 'NutritionalRiskFactorAtCertByCategory" & _
                            "' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.HispanicCountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BlackCount() As Integer
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.BlackCountColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BlackCount' in table 'NutritionalRiskFactorAtCertByCategory' i" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.BlackCountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property WhiteCount() As Integer
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.WhiteCountColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WhiteCount' in table 'NutritionalRiskFactorAtCertByCategory' i" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.WhiteCountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property OTHER() As Integer
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.OTHERColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OTHER' in table 'NutritionalRiskFactorAtCertByCategory' is D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.OTHERColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property IndianCount() As Integer
            Get
                Try
                    Return CType(Me(Me.tableNutritionalRiskFactorAtCertByCategory.IndianCountColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IndianCount' in table 'NutritionalRiskFactorAtCertByCategory'" & _
                            " is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableNutritionalRiskFactorAtCertByCategory.IndianCountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyIdNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.AgencyIdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyIdNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.AgencyIdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.AgencyNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAgencyNameNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsRISKFACTORIDNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.RISKFACTORIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetRISKFACTORIDNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.RISKFACTORIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPREGNANTNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.PREGNANTColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPREGNANTNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.PREGNANTColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNonBREASTFEEDINGNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.NonBREASTFEEDINGColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNonBREASTFEEDINGNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.NonBREASTFEEDINGColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBREASTFEEDINGNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.BREASTFEEDINGColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBREASTFEEDINGNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.BREASTFEEDINGColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsINFANTSNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.INFANTSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetINFANTSNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.INFANTSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsonethreeNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.onethreeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetonethreeNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.onethreeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsthreefiveNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.threefiveColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetthreefiveNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.threefiveColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsASIANCountNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.ASIANCountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetASIANCountNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.ASIANCountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsHispanicCountNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.HispanicCountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetHispanicCountNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.HispanicCountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBlackCountNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.BlackCountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBlackCountNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.BlackCountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsWhiteCountNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.WhiteCountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetWhiteCountNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.WhiteCountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOTHERNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.OTHERColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOTHERNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.OTHERColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsIndianCountNull() As Boolean
            Return Me.IsNull(Me.tableNutritionalRiskFactorAtCertByCategory.IndianCountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetIndianCountNull()
            Me(Me.tableNutritionalRiskFactorAtCertByCategory.IndianCountColumn) = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class NutritionalRiskFactorAtCertByCategoryRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As NutritionalRiskFactorAtCertByCategoryRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As NutritionalRiskFactorAtCertByCategoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As NutritionalRiskFactorAtCertByCategoryRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property

    End Class
End Class
