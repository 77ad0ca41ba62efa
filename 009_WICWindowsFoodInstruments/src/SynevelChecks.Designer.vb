'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("SynevelChecks"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Public Class SynevelChecks
    Inherits Global.System.Data.DataSet

    Private tableDataTable1 As DataTable1DataTable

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
            If (Not (ds.Tables("DataTable1")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable1DataTable(ds.Tables("DataTable1")))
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
    Public ReadOnly Property DataTable1() As DataTable1DataTable
        Get
            Return Me.tableDataTable1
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
        Dim cln As SynevelChecks = CType(MyBase.Clone, SynevelChecks)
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
            If (Not (ds.Tables("DataTable1")) Is Nothing) Then
                MyBase.Tables.Add(New DataTable1DataTable(ds.Tables("DataTable1")))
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
        Me.tableDataTable1 = CType(MyBase.Tables("DataTable1"), DataTable1DataTable)
        If (initTable = True) Then
            If (Not (Me.tableDataTable1) Is Nothing) Then
                Me.tableDataTable1.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "SynevelChecks"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/SynevelChecks.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDataTable1 = New DataTable1DataTable()
        MyBase.Tables.Add(Me.tableDataTable1)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeDataTable1() As Boolean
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
        Dim ds As SynevelChecks = New SynevelChecks()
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

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Delegate Sub DataTable1RowChangeEventHandler(ByVal sender As Object, ByVal e As DataTable1RowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class DataTable1DataTable
        Inherits Global.System.Data.TypedTableBase(Of DataTable1Row)

        Private columnStateWicId1 As Global.System.Data.DataColumn

        Private columnStateWicId2 As Global.System.Data.DataColumn

        Private columnStateWicId3 As Global.System.Data.DataColumn

        Private columnLastName1 As Global.System.Data.DataColumn

        Private columnLastName2 As Global.System.Data.DataColumn

        Private columnLastName3 As Global.System.Data.DataColumn

        Private columnFirstName1 As Global.System.Data.DataColumn

        Private columnFirstName2 As Global.System.Data.DataColumn

        Private columnFirstName3 As Global.System.Data.DataColumn

        Private columnFDTU1 As Global.System.Data.DataColumn

        Private columnFDTU2 As Global.System.Data.DataColumn

        Private columnFDTU3 As Global.System.Data.DataColumn

        Private columnLDTU1 As Global.System.Data.DataColumn

        Private columnLDTU2 As Global.System.Data.DataColumn

        Private columnLDTU3 As Global.System.Data.DataColumn

        Private columnCheckNumber1 As Global.System.Data.DataColumn

        Private columnCheckNumber2 As Global.System.Data.DataColumn

        Private columnCheckNumber3 As Global.System.Data.DataColumn

        Private columnAccountNumber As Global.System.Data.DataColumn

        Private columnQTY_C1_L1 As Global.System.Data.DataColumn

        Private columnQTY_C1_L2 As Global.System.Data.DataColumn

        Private columnQTY_C1_L3 As Global.System.Data.DataColumn

        Private columnQTY_C1_L4 As Global.System.Data.DataColumn

        Private columnQTY_C1_L5 As Global.System.Data.DataColumn

        Private columnQTY_C1_L6 As Global.System.Data.DataColumn

        Private columnQTY_C1_L7 As Global.System.Data.DataColumn

        Private columnQTY_C1_L8 As Global.System.Data.DataColumn

        Private columnQTY_C2_L1 As Global.System.Data.DataColumn

        Private columnQTY_C2_L2 As Global.System.Data.DataColumn

        Private columnQTY_C2_L3 As Global.System.Data.DataColumn

        Private columnQTY_C2_L4 As Global.System.Data.DataColumn

        Private columnQTY_C2_L5 As Global.System.Data.DataColumn

        Private columnQTY_C2_L6 As Global.System.Data.DataColumn

        Private columnQTY_C2_L7 As Global.System.Data.DataColumn

        Private columnQTY_C2_L8 As Global.System.Data.DataColumn

        Private columnQTY_C3_L1 As Global.System.Data.DataColumn

        Private columnQTY_C3_L2 As Global.System.Data.DataColumn

        Private columnQTY_C3_L3 As Global.System.Data.DataColumn

        Private columnQTY_C3_L4 As Global.System.Data.DataColumn

        Private columnQTY_C3_L5 As Global.System.Data.DataColumn

        Private columnQTY_C3_L6 As Global.System.Data.DataColumn

        Private columnQTY_C3_L7 As Global.System.Data.DataColumn

        Private columnQTY_C3_L8 As Global.System.Data.DataColumn

        Private columnDESC_C1_L1 As Global.System.Data.DataColumn

        Private columnDESC_C1_L2 As Global.System.Data.DataColumn

        Private columnDESC_C1_L3 As Global.System.Data.DataColumn

        Private columnDESC_C1_L4 As Global.System.Data.DataColumn

        Private columnDESC_C1_L5 As Global.System.Data.DataColumn

        Private columnDESC_C1_L6 As Global.System.Data.DataColumn

        Private columnDESC_C1_L7 As Global.System.Data.DataColumn

        Private columnDESC_C1_L8 As Global.System.Data.DataColumn

        Private columnDESC_C2_L1 As Global.System.Data.DataColumn

        Private columnDESC_C2_L2 As Global.System.Data.DataColumn

        Private columnDESC_C2_L3 As Global.System.Data.DataColumn

        Private columnDESC_C2_L4 As Global.System.Data.DataColumn

        Private columnDESC_C2_L5 As Global.System.Data.DataColumn

        Private columnDESC_C2_L6 As Global.System.Data.DataColumn

        Private columnDESC_C2_L7 As Global.System.Data.DataColumn

        Private columnDESC_C2_L8 As Global.System.Data.DataColumn

        Private columnDESC_C3_L1 As Global.System.Data.DataColumn

        Private columnDESC_C3_L2 As Global.System.Data.DataColumn

        Private columnDESC_C3_L3 As Global.System.Data.DataColumn

        Private columnDESC_C3_L4 As Global.System.Data.DataColumn

        Private columnDESC_C3_L5 As Global.System.Data.DataColumn

        Private columnDESC_C3_L6 As Global.System.Data.DataColumn

        Private columnDESC_C3_L7 As Global.System.Data.DataColumn

        Private columnDESC_C3_L8 As Global.System.Data.DataColumn

        Private columnMICR1 As Global.System.Data.DataColumn

        Private columnMICR2 As Global.System.Data.DataColumn

        Private columnMICR3 As Global.System.Data.DataColumn

        Private columnServiceSite1 As Global.System.Data.DataColumn

        Private columnServiceSite2 As Global.System.Data.DataColumn

        Private columnServiceSite3 As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "DataTable1"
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
        Public ReadOnly Property StateWicId1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWicId1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property StateWicId2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWicId2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property StateWicId3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWicId3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LastName1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LastName2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LastName3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FirstName1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FirstName2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FirstName3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FDTU1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FDTU2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FDTU3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LDTU1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LDTU2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LDTU3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CheckNumber1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCheckNumber1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CheckNumber2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCheckNumber2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CheckNumber3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCheckNumber3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AccountNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C1_L1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C1_L1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C1_L2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C1_L2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C1_L3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C1_L3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C1_L4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C1_L4
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C1_L5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C1_L5
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C1_L6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C1_L6
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C1_L7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C1_L7
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C1_L8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C1_L8
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C2_L1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C2_L1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C2_L2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C2_L2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C2_L3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C2_L3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C2_L4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C2_L4
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C2_L5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C2_L5
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C2_L6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C2_L6
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C2_L7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C2_L7
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C2_L8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C2_L8
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C3_L1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C3_L1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C3_L2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C3_L2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C3_L3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C3_L3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C3_L4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C3_L4
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C3_L5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C3_L5
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C3_L6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C3_L6
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C3_L7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C3_L7
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QTY_C3_L8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY_C3_L8
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C1_L1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C1_L1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C1_L2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C1_L2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C1_L3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C1_L3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C1_L4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C1_L4
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C1_L5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C1_L5
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C1_L6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C1_L6
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C1_L7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C1_L7
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C1_L8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C1_L8
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C2_L1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C2_L1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C2_L2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C2_L2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C2_L3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C2_L3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C2_L4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C2_L4
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C2_L5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C2_L5
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C2_L6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C2_L6
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C2_L7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C2_L7
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C2_L8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C2_L8
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C3_L1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C3_L1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C3_L2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C3_L2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C3_L3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C3_L3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C3_L4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C3_L4
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C3_L5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C3_L5
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C3_L6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C3_L6
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C3_L7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C3_L7
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DESC_C3_L8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_C3_L8
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MICR1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMICR1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MICR2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMICR2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MICR3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMICR3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ServiceSite1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSite1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ServiceSite2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSite2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ServiceSite3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSite3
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DataTable1Row
            Get
                Return CType(Me.Rows(index), DataTable1Row)
            End Get
        End Property

        Public Event DataTable1RowChanging As DataTable1RowChangeEventHandler

        Public Event DataTable1RowChanged As DataTable1RowChangeEventHandler

        Public Event DataTable1RowDeleting As DataTable1RowChangeEventHandler

        Public Event DataTable1RowDeleted As DataTable1RowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddDataTable1Row(ByVal row As DataTable1Row)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddDataTable1Row(ByVal StateWicId1 As String, ByVal StateWicId2 As String, ByVal StateWicId3 As String, ByVal LastName1 As String, ByVal LastName2 As String, ByVal LastName3 As String, ByVal FirstName1 As String, ByVal FirstName2 As String, ByVal FirstName3 As String, ByVal FDTU1 As String, ByVal FDTU2 As String, ByVal FDTU3 As String, ByVal LDTU1 As String, ByVal LDTU2 As String, ByVal LDTU3 As String, ByVal CheckNumber1 As String, ByVal CheckNumber2 As String, ByVal CheckNumber3 As String, ByVal AccountNumber As String, ByVal QTY_C1_L1 As String, ByVal QTY_C1_L2 As String, ByVal QTY_C1_L3 As String, ByVal QTY_C1_L4 As String, ByVal QTY_C1_L5 As String, ByVal QTY_C1_L6 As String, ByVal QTY_C1_L7 As String, ByVal QTY_C1_L8 As String, ByVal QTY_C2_L1 As String, ByVal QTY_C2_L2 As String, ByVal QTY_C2_L3 As String, ByVal QTY_C2_L4 As String, ByVal QTY_C2_L5 As String, ByVal QTY_C2_L6 As String, ByVal QTY_C2_L7 As String, ByVal QTY_C2_L8 As String, ByVal QTY_C3_L1 As String, ByVal QTY_C3_L2 As String, ByVal QTY_C3_L3 As String, ByVal QTY_C3_L4 As String, ByVal QTY_C3_L5 As String, ByVal QTY_C3_L6 As String, ByVal QTY_C3_L7 As String, ByVal QTY_C3_L8 As String, ByVal DESC_C1_L1 As String, ByVal DESC_C1_L2 As String, ByVal DESC_C1_L3 As String, ByVal DESC_C1_L4 As String, ByVal DESC_C1_L5 As String, ByVal DESC_C1_L6 As String, ByVal DESC_C1_L7 As String, ByVal DESC_C1_L8 As String, ByVal DESC_C2_L1 As String, ByVal DESC_C2_L2 As String, ByVal DESC_C2_L3 As String, ByVal DESC_C2_L4 As String, ByVal DESC_C2_L5 As String, ByVal DESC_C2_L6 As String, ByVal DESC_C2_L7 As String, ByVal DESC_C2_L8 As String, ByVal DESC_C3_L1 As String, ByVal DESC_C3_L2 As String, ByVal DESC_C3_L3 As String, ByVal DESC_C3_L4 As String, ByVal DESC_C3_L5 As String, ByVal DESC_C3_L6 As String, ByVal DESC_C3_L7 As String, ByVal DESC_C3_L8 As String, ByVal MICR1 As String, ByVal MICR2 As String, ByVal MICR3 As String, ByVal ServiceSite1 As String, ByVal ServiceSite2 As String, ByVal ServiceSite3 As String) As DataTable1Row
            Dim rowDataTable1Row As DataTable1Row = CType(Me.NewRow, DataTable1Row)
            Dim columnValuesArray() As Object = New Object() {StateWicId1, StateWicId2, StateWicId3, LastName1, LastName2, LastName3, FirstName1, FirstName2, FirstName3, FDTU1, FDTU2, FDTU3, LDTU1, LDTU2, LDTU3, CheckNumber1, CheckNumber2, CheckNumber3, AccountNumber, QTY_C1_L1, QTY_C1_L2, QTY_C1_L3, QTY_C1_L4, QTY_C1_L5, QTY_C1_L6, QTY_C1_L7, QTY_C1_L8, QTY_C2_L1, QTY_C2_L2, QTY_C2_L3, QTY_C2_L4, QTY_C2_L5, QTY_C2_L6, QTY_C2_L7, QTY_C2_L8, QTY_C3_L1, QTY_C3_L2, QTY_C3_L3, QTY_C3_L4, QTY_C3_L5, QTY_C3_L6, QTY_C3_L7, QTY_C3_L8, DESC_C1_L1, DESC_C1_L2, DESC_C1_L3, DESC_C1_L4, DESC_C1_L5, DESC_C1_L6, DESC_C1_L7, DESC_C1_L8, DESC_C2_L1, DESC_C2_L2, DESC_C2_L3, DESC_C2_L4, DESC_C2_L5, DESC_C2_L6, DESC_C2_L7, DESC_C2_L8, DESC_C3_L1, DESC_C3_L2, DESC_C3_L3, DESC_C3_L4, DESC_C3_L5, DESC_C3_L6, DESC_C3_L7, DESC_C3_L8, MICR1, MICR2, MICR3, ServiceSite1, ServiceSite2, ServiceSite3}
            rowDataTable1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowDataTable1Row)
            Return rowDataTable1Row
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DataTable1DataTable = CType(MyBase.Clone, DataTable1DataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataTable1DataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnStateWicId1 = MyBase.Columns("StateWicId1")
            Me.columnStateWicId2 = MyBase.Columns("StateWicId2")
            Me.columnStateWicId3 = MyBase.Columns("StateWicId3")
            Me.columnLastName1 = MyBase.Columns("LastName1")
            Me.columnLastName2 = MyBase.Columns("LastName2")
            Me.columnLastName3 = MyBase.Columns("LastName3")
            Me.columnFirstName1 = MyBase.Columns("FirstName1")
            Me.columnFirstName2 = MyBase.Columns("FirstName2")
            Me.columnFirstName3 = MyBase.Columns("FirstName3")
            Me.columnFDTU1 = MyBase.Columns("FDTU1")
            Me.columnFDTU2 = MyBase.Columns("FDTU2")
            Me.columnFDTU3 = MyBase.Columns("FDTU3")
            Me.columnLDTU1 = MyBase.Columns("LDTU1")
            Me.columnLDTU2 = MyBase.Columns("LDTU2")
            Me.columnLDTU3 = MyBase.Columns("LDTU3")
            Me.columnCheckNumber1 = MyBase.Columns("CheckNumber1")
            Me.columnCheckNumber2 = MyBase.Columns("CheckNumber2")
            Me.columnCheckNumber3 = MyBase.Columns("CheckNumber3")
            Me.columnAccountNumber = MyBase.Columns("AccountNumber")
            Me.columnQTY_C1_L1 = MyBase.Columns("QTY_C1_L1")
            Me.columnQTY_C1_L2 = MyBase.Columns("QTY_C1_L2")
            Me.columnQTY_C1_L3 = MyBase.Columns("QTY_C1_L3")
            Me.columnQTY_C1_L4 = MyBase.Columns("QTY_C1_L4")
            Me.columnQTY_C1_L5 = MyBase.Columns("QTY_C1_L5")
            Me.columnQTY_C1_L6 = MyBase.Columns("QTY_C1_L6")
            Me.columnQTY_C1_L7 = MyBase.Columns("QTY_C1_L7")
            Me.columnQTY_C1_L8 = MyBase.Columns("QTY_C1_L8")
            Me.columnQTY_C2_L1 = MyBase.Columns("QTY_C2_L1")
            Me.columnQTY_C2_L2 = MyBase.Columns("QTY_C2_L2")
            Me.columnQTY_C2_L3 = MyBase.Columns("QTY_C2_L3")
            Me.columnQTY_C2_L4 = MyBase.Columns("QTY_C2_L4")
            Me.columnQTY_C2_L5 = MyBase.Columns("QTY_C2_L5")
            Me.columnQTY_C2_L6 = MyBase.Columns("QTY_C2_L6")
            Me.columnQTY_C2_L7 = MyBase.Columns("QTY_C2_L7")
            Me.columnQTY_C2_L8 = MyBase.Columns("QTY_C2_L8")
            Me.columnQTY_C3_L1 = MyBase.Columns("QTY_C3_L1")
            Me.columnQTY_C3_L2 = MyBase.Columns("QTY_C3_L2")
            Me.columnQTY_C3_L3 = MyBase.Columns("QTY_C3_L3")
            Me.columnQTY_C3_L4 = MyBase.Columns("QTY_C3_L4")
            Me.columnQTY_C3_L5 = MyBase.Columns("QTY_C3_L5")
            Me.columnQTY_C3_L6 = MyBase.Columns("QTY_C3_L6")
            Me.columnQTY_C3_L7 = MyBase.Columns("QTY_C3_L7")
            Me.columnQTY_C3_L8 = MyBase.Columns("QTY_C3_L8")
            Me.columnDESC_C1_L1 = MyBase.Columns("DESC_C1_L1")
            Me.columnDESC_C1_L2 = MyBase.Columns("DESC_C1_L2")
            Me.columnDESC_C1_L3 = MyBase.Columns("DESC_C1_L3")
            Me.columnDESC_C1_L4 = MyBase.Columns("DESC_C1_L4")
            Me.columnDESC_C1_L5 = MyBase.Columns("DESC_C1_L5")
            Me.columnDESC_C1_L6 = MyBase.Columns("DESC_C1_L6")
            Me.columnDESC_C1_L7 = MyBase.Columns("DESC_C1_L7")
            Me.columnDESC_C1_L8 = MyBase.Columns("DESC_C1_L8")
            Me.columnDESC_C2_L1 = MyBase.Columns("DESC_C2_L1")
            Me.columnDESC_C2_L2 = MyBase.Columns("DESC_C2_L2")
            Me.columnDESC_C2_L3 = MyBase.Columns("DESC_C2_L3")
            Me.columnDESC_C2_L4 = MyBase.Columns("DESC_C2_L4")
            Me.columnDESC_C2_L5 = MyBase.Columns("DESC_C2_L5")
            Me.columnDESC_C2_L6 = MyBase.Columns("DESC_C2_L6")
            Me.columnDESC_C2_L7 = MyBase.Columns("DESC_C2_L7")
            Me.columnDESC_C2_L8 = MyBase.Columns("DESC_C2_L8")
            Me.columnDESC_C3_L1 = MyBase.Columns("DESC_C3_L1")
            Me.columnDESC_C3_L2 = MyBase.Columns("DESC_C3_L2")
            Me.columnDESC_C3_L3 = MyBase.Columns("DESC_C3_L3")
            Me.columnDESC_C3_L4 = MyBase.Columns("DESC_C3_L4")
            Me.columnDESC_C3_L5 = MyBase.Columns("DESC_C3_L5")
            Me.columnDESC_C3_L6 = MyBase.Columns("DESC_C3_L6")
            Me.columnDESC_C3_L7 = MyBase.Columns("DESC_C3_L7")
            Me.columnDESC_C3_L8 = MyBase.Columns("DESC_C3_L8")
            Me.columnMICR1 = MyBase.Columns("MICR1")
            Me.columnMICR2 = MyBase.Columns("MICR2")
            Me.columnMICR3 = MyBase.Columns("MICR3")
            Me.columnServiceSite1 = MyBase.Columns("ServiceSite1")
            Me.columnServiceSite2 = MyBase.Columns("ServiceSite2")
            Me.columnServiceSite3 = MyBase.Columns("ServiceSite3")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnStateWicId1 = New Global.System.Data.DataColumn("StateWicId1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWicId1)
            Me.columnStateWicId2 = New Global.System.Data.DataColumn("StateWicId2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWicId2)
            Me.columnStateWicId3 = New Global.System.Data.DataColumn("StateWicId3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWicId3)
            Me.columnLastName1 = New Global.System.Data.DataColumn("LastName1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName1)
            Me.columnLastName2 = New Global.System.Data.DataColumn("LastName2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName2)
            Me.columnLastName3 = New Global.System.Data.DataColumn("LastName3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName3)
            Me.columnFirstName1 = New Global.System.Data.DataColumn("FirstName1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName1)
            Me.columnFirstName2 = New Global.System.Data.DataColumn("FirstName2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName2)
            Me.columnFirstName3 = New Global.System.Data.DataColumn("FirstName3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName3)
            Me.columnFDTU1 = New Global.System.Data.DataColumn("FDTU1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU1)
            Me.columnFDTU2 = New Global.System.Data.DataColumn("FDTU2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU2)
            Me.columnFDTU3 = New Global.System.Data.DataColumn("FDTU3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU3)
            Me.columnLDTU1 = New Global.System.Data.DataColumn("LDTU1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU1)
            Me.columnLDTU2 = New Global.System.Data.DataColumn("LDTU2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU2)
            Me.columnLDTU3 = New Global.System.Data.DataColumn("LDTU3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU3)
            Me.columnCheckNumber1 = New Global.System.Data.DataColumn("CheckNumber1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheckNumber1)
            Me.columnCheckNumber2 = New Global.System.Data.DataColumn("CheckNumber2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheckNumber2)
            Me.columnCheckNumber3 = New Global.System.Data.DataColumn("CheckNumber3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheckNumber3)
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
            Me.columnQTY_C1_L1 = New Global.System.Data.DataColumn("QTY_C1_L1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C1_L1)
            Me.columnQTY_C1_L2 = New Global.System.Data.DataColumn("QTY_C1_L2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C1_L2)
            Me.columnQTY_C1_L3 = New Global.System.Data.DataColumn("QTY_C1_L3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C1_L3)
            Me.columnQTY_C1_L4 = New Global.System.Data.DataColumn("QTY_C1_L4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C1_L4)
            Me.columnQTY_C1_L5 = New Global.System.Data.DataColumn("QTY_C1_L5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C1_L5)
            Me.columnQTY_C1_L6 = New Global.System.Data.DataColumn("QTY_C1_L6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C1_L6)
            Me.columnQTY_C1_L7 = New Global.System.Data.DataColumn("QTY_C1_L7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C1_L7)
            Me.columnQTY_C1_L8 = New Global.System.Data.DataColumn("QTY_C1_L8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C1_L8)
            Me.columnQTY_C2_L1 = New Global.System.Data.DataColumn("QTY_C2_L1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C2_L1)
            Me.columnQTY_C2_L2 = New Global.System.Data.DataColumn("QTY_C2_L2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C2_L2)
            Me.columnQTY_C2_L3 = New Global.System.Data.DataColumn("QTY_C2_L3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C2_L3)
            Me.columnQTY_C2_L4 = New Global.System.Data.DataColumn("QTY_C2_L4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C2_L4)
            Me.columnQTY_C2_L5 = New Global.System.Data.DataColumn("QTY_C2_L5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C2_L5)
            Me.columnQTY_C2_L6 = New Global.System.Data.DataColumn("QTY_C2_L6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C2_L6)
            Me.columnQTY_C2_L7 = New Global.System.Data.DataColumn("QTY_C2_L7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C2_L7)
            Me.columnQTY_C2_L8 = New Global.System.Data.DataColumn("QTY_C2_L8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C2_L8)
            Me.columnQTY_C3_L1 = New Global.System.Data.DataColumn("QTY_C3_L1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C3_L1)
            Me.columnQTY_C3_L2 = New Global.System.Data.DataColumn("QTY_C3_L2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C3_L2)
            Me.columnQTY_C3_L3 = New Global.System.Data.DataColumn("QTY_C3_L3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C3_L3)
            Me.columnQTY_C3_L4 = New Global.System.Data.DataColumn("QTY_C3_L4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C3_L4)
            Me.columnQTY_C3_L5 = New Global.System.Data.DataColumn("QTY_C3_L5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C3_L5)
            Me.columnQTY_C3_L6 = New Global.System.Data.DataColumn("QTY_C3_L6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C3_L6)
            Me.columnQTY_C3_L7 = New Global.System.Data.DataColumn("QTY_C3_L7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C3_L7)
            Me.columnQTY_C3_L8 = New Global.System.Data.DataColumn("QTY_C3_L8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY_C3_L8)
            Me.columnDESC_C1_L1 = New Global.System.Data.DataColumn("DESC_C1_L1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C1_L1)
            Me.columnDESC_C1_L2 = New Global.System.Data.DataColumn("DESC_C1_L2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C1_L2)
            Me.columnDESC_C1_L3 = New Global.System.Data.DataColumn("DESC_C1_L3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C1_L3)
            Me.columnDESC_C1_L4 = New Global.System.Data.DataColumn("DESC_C1_L4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C1_L4)
            Me.columnDESC_C1_L5 = New Global.System.Data.DataColumn("DESC_C1_L5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C1_L5)
            Me.columnDESC_C1_L6 = New Global.System.Data.DataColumn("DESC_C1_L6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C1_L6)
            Me.columnDESC_C1_L7 = New Global.System.Data.DataColumn("DESC_C1_L7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C1_L7)
            Me.columnDESC_C1_L8 = New Global.System.Data.DataColumn("DESC_C1_L8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C1_L8)
            Me.columnDESC_C2_L1 = New Global.System.Data.DataColumn("DESC_C2_L1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C2_L1)
            Me.columnDESC_C2_L2 = New Global.System.Data.DataColumn("DESC_C2_L2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C2_L2)
            Me.columnDESC_C2_L3 = New Global.System.Data.DataColumn("DESC_C2_L3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C2_L3)
            Me.columnDESC_C2_L4 = New Global.System.Data.DataColumn("DESC_C2_L4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C2_L4)
            Me.columnDESC_C2_L5 = New Global.System.Data.DataColumn("DESC_C2_L5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C2_L5)
            Me.columnDESC_C2_L6 = New Global.System.Data.DataColumn("DESC_C2_L6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C2_L6)
            Me.columnDESC_C2_L7 = New Global.System.Data.DataColumn("DESC_C2_L7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C2_L7)
            Me.columnDESC_C2_L8 = New Global.System.Data.DataColumn("DESC_C2_L8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C2_L8)
            Me.columnDESC_C3_L1 = New Global.System.Data.DataColumn("DESC_C3_L1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C3_L1)
            Me.columnDESC_C3_L2 = New Global.System.Data.DataColumn("DESC_C3_L2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C3_L2)
            Me.columnDESC_C3_L3 = New Global.System.Data.DataColumn("DESC_C3_L3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C3_L3)
            Me.columnDESC_C3_L4 = New Global.System.Data.DataColumn("DESC_C3_L4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C3_L4)
            Me.columnDESC_C3_L5 = New Global.System.Data.DataColumn("DESC_C3_L5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C3_L5)
            Me.columnDESC_C3_L6 = New Global.System.Data.DataColumn("DESC_C3_L6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C3_L6)
            Me.columnDESC_C3_L7 = New Global.System.Data.DataColumn("DESC_C3_L7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C3_L7)
            Me.columnDESC_C3_L8 = New Global.System.Data.DataColumn("DESC_C3_L8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_C3_L8)
            Me.columnMICR1 = New Global.System.Data.DataColumn("MICR1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMICR1)
            Me.columnMICR2 = New Global.System.Data.DataColumn("MICR2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMICR2)
            Me.columnMICR3 = New Global.System.Data.DataColumn("MICR3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMICR3)
            Me.columnServiceSite1 = New Global.System.Data.DataColumn("ServiceSite1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSite1)
            Me.columnServiceSite2 = New Global.System.Data.DataColumn("ServiceSite2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSite2)
            Me.columnServiceSite3 = New Global.System.Data.DataColumn("ServiceSite3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSite3)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewDataTable1Row() As DataTable1Row
            Return CType(Me.NewRow, DataTable1Row)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataTable1Row(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataTable1Row)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DataTable1RowChanged(Me, New DataTable1RowChangeEvent(CType(e.Row, DataTable1Row), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DataTable1RowChanging(Me, New DataTable1RowChangeEvent(CType(e.Row, DataTable1Row), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DataTable1RowDeleted(Me, New DataTable1RowChangeEvent(CType(e.Row, DataTable1Row), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DataTable1RowDeleting(Me, New DataTable1RowChangeEvent(CType(e.Row, DataTable1Row), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveDataTable1Row(ByVal row As DataTable1Row)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As SynevelChecks = New SynevelChecks()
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
            attribute2.FixedValue = "DataTable1DataTable"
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
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class DataTable1Row
        Inherits Global.System.Data.DataRow

        Private tableDataTable1 As DataTable1DataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDataTable1 = CType(Me.Table, DataTable1DataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StateWicId1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.StateWicId1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWicId1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.StateWicId1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StateWicId2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.StateWicId2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWicId2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.StateWicId2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StateWicId3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.StateWicId3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWicId3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.StateWicId3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LastName1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.LastName1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastName1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.LastName1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LastName2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.LastName2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastName2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.LastName2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LastName3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.LastName3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastName3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.LastName3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FirstName1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.FirstName1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstName1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.FirstName1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FirstName2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.FirstName2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstName2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.FirstName2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FirstName3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.FirstName3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstName3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.FirstName3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FDTU1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.FDTU1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.FDTU1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FDTU2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.FDTU2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.FDTU2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FDTU3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.FDTU3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.FDTU3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LDTU1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.LDTU1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.LDTU1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LDTU2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.LDTU2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.LDTU2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LDTU3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.LDTU3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.LDTU3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CheckNumber1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.CheckNumber1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CheckNumber1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.CheckNumber1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CheckNumber2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.CheckNumber2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CheckNumber2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.CheckNumber2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CheckNumber3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.CheckNumber3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CheckNumber3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.CheckNumber3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AccountNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.AccountNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNumber' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.AccountNumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C1_L1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C1_L1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C1_L1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C1_L1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C1_L2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C1_L2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C1_L2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C1_L2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C1_L3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C1_L3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C1_L3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C1_L3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C1_L4() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C1_L4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C1_L4' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C1_L4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C1_L5() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C1_L5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C1_L5' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C1_L5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C1_L6() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C1_L6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C1_L6' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C1_L6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C1_L7() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C1_L7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C1_L7' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C1_L7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C1_L8() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C1_L8Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C1_L8' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C1_L8Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C2_L1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C2_L1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C2_L1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C2_L1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C2_L2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C2_L2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C2_L2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C2_L2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C2_L3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C2_L3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C2_L3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C2_L3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C2_L4() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C2_L4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C2_L4' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C2_L4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C2_L5() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C2_L5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C2_L5' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C2_L5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C2_L6() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C2_L6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C2_L6' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C2_L6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C2_L7() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C2_L7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C2_L7' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C2_L7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C2_L8() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C2_L8Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C2_L8' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C2_L8Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C3_L1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C3_L1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C3_L1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C3_L1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C3_L2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C3_L2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C3_L2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C3_L2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C3_L3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C3_L3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C3_L3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C3_L3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C3_L4() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C3_L4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C3_L4' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C3_L4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C3_L5() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C3_L5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C3_L5' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C3_L5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C3_L6() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C3_L6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C3_L6' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C3_L6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C3_L7() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C3_L7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C3_L7' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C3_L7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QTY_C3_L8() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.QTY_C3_L8Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY_C3_L8' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.QTY_C3_L8Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C1_L1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C1_L1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C1_L1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C1_L1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C1_L2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C1_L2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C1_L2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C1_L2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C1_L3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C1_L3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C1_L3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C1_L3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C1_L4() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C1_L4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C1_L4' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C1_L4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C1_L5() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C1_L5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C1_L5' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C1_L5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C1_L6() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C1_L6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C1_L6' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C1_L6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C1_L7() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C1_L7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C1_L7' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C1_L7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C1_L8() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C1_L8Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C1_L8' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C1_L8Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C2_L1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C2_L1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C2_L1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C2_L1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C2_L2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C2_L2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C2_L2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C2_L2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C2_L3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C2_L3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C2_L3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C2_L3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C2_L4() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C2_L4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C2_L4' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C2_L4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C2_L5() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C2_L5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C2_L5' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C2_L5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C2_L6() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C2_L6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C2_L6' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C2_L6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C2_L7() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C2_L7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C2_L7' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C2_L7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C2_L8() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C2_L8Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C2_L8' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C2_L8Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C3_L1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C3_L1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C3_L1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C3_L1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C3_L2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C3_L2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C3_L2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C3_L2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C3_L3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C3_L3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C3_L3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C3_L3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C3_L4() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C3_L4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C3_L4' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C3_L4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C3_L5() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C3_L5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C3_L5' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C3_L5Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C3_L6() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C3_L6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C3_L6' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C3_L6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C3_L7() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C3_L7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C3_L7' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C3_L7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DESC_C3_L8() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.DESC_C3_L8Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESC_C3_L8' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.DESC_C3_L8Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MICR1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.MICR1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MICR1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.MICR1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MICR2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.MICR2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MICR2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.MICR2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MICR3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.MICR3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MICR3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.MICR3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ServiceSite1() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.ServiceSite1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSite1' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.ServiceSite1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ServiceSite2() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.ServiceSite2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSite2' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.ServiceSite2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ServiceSite3() As String
            Get
                Try
                    Return CType(Me(Me.tableDataTable1.ServiceSite3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSite3' in table 'DataTable1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDataTable1.ServiceSite3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStateWicId1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.StateWicId1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStateWicId1Null()
            Me(Me.tableDataTable1.StateWicId1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStateWicId2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.StateWicId2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStateWicId2Null()
            Me(Me.tableDataTable1.StateWicId2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStateWicId3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.StateWicId3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStateWicId3Null()
            Me(Me.tableDataTable1.StateWicId3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLastName1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.LastName1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLastName1Null()
            Me(Me.tableDataTable1.LastName1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLastName2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.LastName2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLastName2Null()
            Me(Me.tableDataTable1.LastName2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLastName3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.LastName3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLastName3Null()
            Me(Me.tableDataTable1.LastName3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFirstName1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.FirstName1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFirstName1Null()
            Me(Me.tableDataTable1.FirstName1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFirstName2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.FirstName2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFirstName2Null()
            Me(Me.tableDataTable1.FirstName2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFirstName3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.FirstName3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFirstName3Null()
            Me(Me.tableDataTable1.FirstName3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFDTU1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.FDTU1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFDTU1Null()
            Me(Me.tableDataTable1.FDTU1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFDTU2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.FDTU2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFDTU2Null()
            Me(Me.tableDataTable1.FDTU2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFDTU3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.FDTU3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFDTU3Null()
            Me(Me.tableDataTable1.FDTU3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLDTU1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.LDTU1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLDTU1Null()
            Me(Me.tableDataTable1.LDTU1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLDTU2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.LDTU2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLDTU2Null()
            Me(Me.tableDataTable1.LDTU2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLDTU3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.LDTU3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLDTU3Null()
            Me(Me.tableDataTable1.LDTU3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCheckNumber1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.CheckNumber1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCheckNumber1Null()
            Me(Me.tableDataTable1.CheckNumber1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCheckNumber2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.CheckNumber2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCheckNumber2Null()
            Me(Me.tableDataTable1.CheckNumber2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCheckNumber3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.CheckNumber3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCheckNumber3Null()
            Me(Me.tableDataTable1.CheckNumber3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAccountNumberNull() As Boolean
            Return Me.IsNull(Me.tableDataTable1.AccountNumberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAccountNumberNull()
            Me(Me.tableDataTable1.AccountNumberColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C1_L1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C1_L1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C1_L1Null()
            Me(Me.tableDataTable1.QTY_C1_L1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C1_L2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C1_L2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C1_L2Null()
            Me(Me.tableDataTable1.QTY_C1_L2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C1_L3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C1_L3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C1_L3Null()
            Me(Me.tableDataTable1.QTY_C1_L3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C1_L4Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C1_L4Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C1_L4Null()
            Me(Me.tableDataTable1.QTY_C1_L4Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C1_L5Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C1_L5Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C1_L5Null()
            Me(Me.tableDataTable1.QTY_C1_L5Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C1_L6Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C1_L6Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C1_L6Null()
            Me(Me.tableDataTable1.QTY_C1_L6Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C1_L7Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C1_L7Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C1_L7Null()
            Me(Me.tableDataTable1.QTY_C1_L7Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C1_L8Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C1_L8Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C1_L8Null()
            Me(Me.tableDataTable1.QTY_C1_L8Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C2_L1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C2_L1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C2_L1Null()
            Me(Me.tableDataTable1.QTY_C2_L1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C2_L2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C2_L2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C2_L2Null()
            Me(Me.tableDataTable1.QTY_C2_L2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C2_L3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C2_L3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C2_L3Null()
            Me(Me.tableDataTable1.QTY_C2_L3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C2_L4Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C2_L4Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C2_L4Null()
            Me(Me.tableDataTable1.QTY_C2_L4Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C2_L5Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C2_L5Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C2_L5Null()
            Me(Me.tableDataTable1.QTY_C2_L5Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C2_L6Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C2_L6Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C2_L6Null()
            Me(Me.tableDataTable1.QTY_C2_L6Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C2_L7Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C2_L7Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C2_L7Null()
            Me(Me.tableDataTable1.QTY_C2_L7Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C2_L8Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C2_L8Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C2_L8Null()
            Me(Me.tableDataTable1.QTY_C2_L8Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C3_L1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C3_L1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C3_L1Null()
            Me(Me.tableDataTable1.QTY_C3_L1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C3_L2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C3_L2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C3_L2Null()
            Me(Me.tableDataTable1.QTY_C3_L2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C3_L3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C3_L3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C3_L3Null()
            Me(Me.tableDataTable1.QTY_C3_L3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C3_L4Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C3_L4Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C3_L4Null()
            Me(Me.tableDataTable1.QTY_C3_L4Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C3_L5Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C3_L5Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C3_L5Null()
            Me(Me.tableDataTable1.QTY_C3_L5Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C3_L6Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C3_L6Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C3_L6Null()
            Me(Me.tableDataTable1.QTY_C3_L6Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C3_L7Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C3_L7Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C3_L7Null()
            Me(Me.tableDataTable1.QTY_C3_L7Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsQTY_C3_L8Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.QTY_C3_L8Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetQTY_C3_L8Null()
            Me(Me.tableDataTable1.QTY_C3_L8Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C1_L1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C1_L1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C1_L1Null()
            Me(Me.tableDataTable1.DESC_C1_L1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C1_L2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C1_L2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C1_L2Null()
            Me(Me.tableDataTable1.DESC_C1_L2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C1_L3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C1_L3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C1_L3Null()
            Me(Me.tableDataTable1.DESC_C1_L3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C1_L4Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C1_L4Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C1_L4Null()
            Me(Me.tableDataTable1.DESC_C1_L4Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C1_L5Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C1_L5Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C1_L5Null()
            Me(Me.tableDataTable1.DESC_C1_L5Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C1_L6Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C1_L6Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C1_L6Null()
            Me(Me.tableDataTable1.DESC_C1_L6Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C1_L7Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C1_L7Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C1_L7Null()
            Me(Me.tableDataTable1.DESC_C1_L7Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C1_L8Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C1_L8Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C1_L8Null()
            Me(Me.tableDataTable1.DESC_C1_L8Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C2_L1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C2_L1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C2_L1Null()
            Me(Me.tableDataTable1.DESC_C2_L1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C2_L2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C2_L2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C2_L2Null()
            Me(Me.tableDataTable1.DESC_C2_L2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C2_L3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C2_L3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C2_L3Null()
            Me(Me.tableDataTable1.DESC_C2_L3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C2_L4Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C2_L4Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C2_L4Null()
            Me(Me.tableDataTable1.DESC_C2_L4Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C2_L5Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C2_L5Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C2_L5Null()
            Me(Me.tableDataTable1.DESC_C2_L5Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C2_L6Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C2_L6Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C2_L6Null()
            Me(Me.tableDataTable1.DESC_C2_L6Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C2_L7Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C2_L7Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C2_L7Null()
            Me(Me.tableDataTable1.DESC_C2_L7Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C2_L8Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C2_L8Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C2_L8Null()
            Me(Me.tableDataTable1.DESC_C2_L8Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C3_L1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C3_L1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C3_L1Null()
            Me(Me.tableDataTable1.DESC_C3_L1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C3_L2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C3_L2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C3_L2Null()
            Me(Me.tableDataTable1.DESC_C3_L2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C3_L3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C3_L3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C3_L3Null()
            Me(Me.tableDataTable1.DESC_C3_L3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C3_L4Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C3_L4Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C3_L4Null()
            Me(Me.tableDataTable1.DESC_C3_L4Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C3_L5Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C3_L5Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C3_L5Null()
            Me(Me.tableDataTable1.DESC_C3_L5Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C3_L6Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C3_L6Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C3_L6Null()
            Me(Me.tableDataTable1.DESC_C3_L6Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C3_L7Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C3_L7Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C3_L7Null()
            Me(Me.tableDataTable1.DESC_C3_L7Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDESC_C3_L8Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.DESC_C3_L8Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDESC_C3_L8Null()
            Me(Me.tableDataTable1.DESC_C3_L8Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMICR1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.MICR1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMICR1Null()
            Me(Me.tableDataTable1.MICR1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMICR2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.MICR2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMICR2Null()
            Me(Me.tableDataTable1.MICR2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMICR3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.MICR3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMICR3Null()
            Me(Me.tableDataTable1.MICR3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsServiceSite1Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.ServiceSite1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetServiceSite1Null()
            Me(Me.tableDataTable1.ServiceSite1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsServiceSite2Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.ServiceSite2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetServiceSite2Null()
            Me(Me.tableDataTable1.ServiceSite2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsServiceSite3Null() As Boolean
            Return Me.IsNull(Me.tableDataTable1.ServiceSite3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetServiceSite3Null()
            Me(Me.tableDataTable1.ServiceSite3Column) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class DataTable1RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DataTable1Row

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As DataTable1Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As DataTable1Row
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
