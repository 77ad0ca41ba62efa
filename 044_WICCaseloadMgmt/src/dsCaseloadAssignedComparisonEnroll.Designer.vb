'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsCaseloadAssignedComparisonEnroll"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsCaseloadAssignedComparisonEnroll
    Inherits Global.System.Data.DataSet
    
    Private tableCaseloadAssignedCompEnroll As CaseloadAssignedCompEnrollDataTable
    
    Private tableCaseloadAssignedCompEnrollState As CaseloadAssignedCompEnrollStateDataTable
    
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
            If (Not (ds.Tables("CaseloadAssignedCompEnroll")) Is Nothing) Then
                MyBase.Tables.Add(New CaseloadAssignedCompEnrollDataTable(ds.Tables("CaseloadAssignedCompEnroll")))
            End If
            If (Not (ds.Tables("CaseloadAssignedCompEnrollState")) Is Nothing) Then
                MyBase.Tables.Add(New CaseloadAssignedCompEnrollStateDataTable(ds.Tables("CaseloadAssignedCompEnrollState")))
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
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property CaseloadAssignedCompEnroll() As CaseloadAssignedCompEnrollDataTable
        Get
            Return Me.tableCaseloadAssignedCompEnroll
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property CaseloadAssignedCompEnrollState() As CaseloadAssignedCompEnrollStateDataTable
        Get
            Return Me.tableCaseloadAssignedCompEnrollState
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
        Dim cln As dsCaseloadAssignedComparisonEnroll = CType(MyBase.Clone,dsCaseloadAssignedComparisonEnroll)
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
            If (Not (ds.Tables("CaseloadAssignedCompEnroll")) Is Nothing) Then
                MyBase.Tables.Add(New CaseloadAssignedCompEnrollDataTable(ds.Tables("CaseloadAssignedCompEnroll")))
            End If
            If (Not (ds.Tables("CaseloadAssignedCompEnrollState")) Is Nothing) Then
                MyBase.Tables.Add(New CaseloadAssignedCompEnrollStateDataTable(ds.Tables("CaseloadAssignedCompEnrollState")))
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
        Me.tableCaseloadAssignedCompEnroll = CType(MyBase.Tables("CaseloadAssignedCompEnroll"),CaseloadAssignedCompEnrollDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCaseloadAssignedCompEnroll) Is Nothing) Then
                Me.tableCaseloadAssignedCompEnroll.InitVars
            End If
        End If
        Me.tableCaseloadAssignedCompEnrollState = CType(MyBase.Tables("CaseloadAssignedCompEnrollState"),CaseloadAssignedCompEnrollStateDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCaseloadAssignedCompEnrollState) Is Nothing) Then
                Me.tableCaseloadAssignedCompEnrollState.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsCaseloadAssignedComparisonEnroll"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsCaseloadAssignedComparisonEnroll.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCaseloadAssignedCompEnroll = New CaseloadAssignedCompEnrollDataTable()
        MyBase.Tables.Add(Me.tableCaseloadAssignedCompEnroll)
        Me.tableCaseloadAssignedCompEnrollState = New CaseloadAssignedCompEnrollStateDataTable()
        MyBase.Tables.Add(Me.tableCaseloadAssignedCompEnrollState)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCaseloadAssignedCompEnroll() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCaseloadAssignedCompEnrollState() As Boolean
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
        Dim ds As dsCaseloadAssignedComparisonEnroll = New dsCaseloadAssignedComparisonEnroll()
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
    
    Public Delegate Sub CaseloadAssignedCompEnrollRowChangeEventHandler(ByVal sender As Object, ByVal e As CaseloadAssignedCompEnrollRowChangeEvent)
    
    Public Delegate Sub CaseloadAssignedCompEnrollStateRowChangeEventHandler(ByVal sender As Object, ByVal e As CaseloadAssignedCompEnrollStateRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CaseloadAssignedCompEnrollDataTable
        Inherits Global.System.Data.TypedTableBase(Of CaseloadAssignedCompEnrollRow)
        
        Private columnAgencyId As Global.System.Data.DataColumn
        
        Private columnNAME As Global.System.Data.DataColumn
        
        Private columnSERVICESITEID As Global.System.Data.DataColumn
        
        Private columnSERVICESITENAME As Global.System.Data.DataColumn
        
        Private columnPRIORITY As Global.System.Data.DataColumn
        
        Private columnWICSTATUS As Global.System.Data.DataColumn
        
        Private columnOCT As Global.System.Data.DataColumn
        
        Private columnNOV As Global.System.Data.DataColumn
        
        Private columnDECC As Global.System.Data.DataColumn
        
        Private columnJAN As Global.System.Data.DataColumn
        
        Private columnFEB As Global.System.Data.DataColumn
        
        Private columnMAR As Global.System.Data.DataColumn
        
        Private columnAPR As Global.System.Data.DataColumn
        
        Private columnMAY As Global.System.Data.DataColumn
        
        Private columnJUN As Global.System.Data.DataColumn
        
        Private columnJUL As Global.System.Data.DataColumn
        
        Private columnAUG As Global.System.Data.DataColumn
        
        Private columnSEP As Global.System.Data.DataColumn
        
        Private columnTYPE As Global.System.Data.DataColumn
        
        Private columnCASELOADASSIGNED As Global.System.Data.DataColumn
        
        Private columnWICSTATUSCASELOADASSIGNED As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CaseloadAssignedCompEnroll"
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
        Public ReadOnly Property AgencyIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERVICESITEIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERVICESITEID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERVICESITENAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERVICESITENAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PRIORITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIORITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WICSTATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICSTATUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DECCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDECC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JANColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJAN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FEBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFEB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property APRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JUNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJUN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JULColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJUL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AUGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CASELOADASSIGNEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCASELOADASSIGNED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WICSTATUSCASELOADASSIGNEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICSTATUSCASELOADASSIGNED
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CaseloadAssignedCompEnrollRow
            Get
                Return CType(Me.Rows(index),CaseloadAssignedCompEnrollRow)
            End Get
        End Property
        
        Public Event CaseloadAssignedCompEnrollRowChanging As CaseloadAssignedCompEnrollRowChangeEventHandler
        
        Public Event CaseloadAssignedCompEnrollRowChanged As CaseloadAssignedCompEnrollRowChangeEventHandler
        
        Public Event CaseloadAssignedCompEnrollRowDeleting As CaseloadAssignedCompEnrollRowChangeEventHandler
        
        Public Event CaseloadAssignedCompEnrollRowDeleted As CaseloadAssignedCompEnrollRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCaseloadAssignedCompEnrollRow(ByVal row As CaseloadAssignedCompEnrollRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCaseloadAssignedCompEnrollRow(ByVal AgencyId As String, ByVal NAME As String, ByVal SERVICESITEID As String, ByVal SERVICESITENAME As String, ByVal PRIORITY As String, ByVal WICSTATUS As String, ByVal OCT As Integer, ByVal NOV As Integer, ByVal DECC As Integer, ByVal JAN As Integer, ByVal FEB As Integer, ByVal MAR As Integer, ByVal APR As Integer, ByVal MAY As Integer, ByVal JUN As Integer, ByVal JUL As Integer, ByVal AUG As Integer, ByVal SEP As Integer, ByVal TYPE As Integer, ByVal CASELOADASSIGNED As Long, ByVal WICSTATUSCASELOADASSIGNED As Long) As CaseloadAssignedCompEnrollRow
            Dim rowCaseloadAssignedCompEnrollRow As CaseloadAssignedCompEnrollRow = CType(Me.NewRow,CaseloadAssignedCompEnrollRow)
            Dim columnValuesArray() As Object = New Object() {AgencyId, NAME, SERVICESITEID, SERVICESITENAME, PRIORITY, WICSTATUS, OCT, NOV, DECC, JAN, FEB, MAR, APR, MAY, JUN, JUL, AUG, SEP, TYPE, CASELOADASSIGNED, WICSTATUSCASELOADASSIGNED}
            rowCaseloadAssignedCompEnrollRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCaseloadAssignedCompEnrollRow)
            Return rowCaseloadAssignedCompEnrollRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CaseloadAssignedCompEnrollDataTable = CType(MyBase.Clone,CaseloadAssignedCompEnrollDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CaseloadAssignedCompEnrollDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAgencyId = MyBase.Columns("AgencyId")
            Me.columnNAME = MyBase.Columns("NAME")
            Me.columnSERVICESITEID = MyBase.Columns("SERVICESITEID")
            Me.columnSERVICESITENAME = MyBase.Columns("SERVICESITENAME")
            Me.columnPRIORITY = MyBase.Columns("PRIORITY")
            Me.columnWICSTATUS = MyBase.Columns("WICSTATUS")
            Me.columnOCT = MyBase.Columns("OCT")
            Me.columnNOV = MyBase.Columns("NOV")
            Me.columnDECC = MyBase.Columns("DECC")
            Me.columnJAN = MyBase.Columns("JAN")
            Me.columnFEB = MyBase.Columns("FEB")
            Me.columnMAR = MyBase.Columns("MAR")
            Me.columnAPR = MyBase.Columns("APR")
            Me.columnMAY = MyBase.Columns("MAY")
            Me.columnJUN = MyBase.Columns("JUN")
            Me.columnJUL = MyBase.Columns("JUL")
            Me.columnAUG = MyBase.Columns("AUG")
            Me.columnSEP = MyBase.Columns("SEP")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnCASELOADASSIGNED = MyBase.Columns("CASELOADASSIGNED")
            Me.columnWICSTATUSCASELOADASSIGNED = MyBase.Columns("WICSTATUSCASELOADASSIGNED")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAgencyId = New Global.System.Data.DataColumn("AgencyId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyId)
            Me.columnNAME = New Global.System.Data.DataColumn("NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAME)
            Me.columnSERVICESITEID = New Global.System.Data.DataColumn("SERVICESITEID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERVICESITEID)
            Me.columnSERVICESITENAME = New Global.System.Data.DataColumn("SERVICESITENAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERVICESITENAME)
            Me.columnPRIORITY = New Global.System.Data.DataColumn("PRIORITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIORITY)
            Me.columnWICSTATUS = New Global.System.Data.DataColumn("WICSTATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICSTATUS)
            Me.columnOCT = New Global.System.Data.DataColumn("OCT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCT)
            Me.columnNOV = New Global.System.Data.DataColumn("NOV", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOV)
            Me.columnDECC = New Global.System.Data.DataColumn("DECC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDECC)
            Me.columnJAN = New Global.System.Data.DataColumn("JAN", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJAN)
            Me.columnFEB = New Global.System.Data.DataColumn("FEB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFEB)
            Me.columnMAR = New Global.System.Data.DataColumn("MAR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAR)
            Me.columnAPR = New Global.System.Data.DataColumn("APR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPR)
            Me.columnMAY = New Global.System.Data.DataColumn("MAY", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAY)
            Me.columnJUN = New Global.System.Data.DataColumn("JUN", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJUN)
            Me.columnJUL = New Global.System.Data.DataColumn("JUL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJUL)
            Me.columnAUG = New Global.System.Data.DataColumn("AUG", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUG)
            Me.columnSEP = New Global.System.Data.DataColumn("SEP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEP)
            Me.columnTYPE = New Global.System.Data.DataColumn("TYPE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE)
            Me.columnCASELOADASSIGNED = New Global.System.Data.DataColumn("CASELOADASSIGNED", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCASELOADASSIGNED)
            Me.columnWICSTATUSCASELOADASSIGNED = New Global.System.Data.DataColumn("WICSTATUSCASELOADASSIGNED", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICSTATUSCASELOADASSIGNED)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCaseloadAssignedCompEnrollRow() As CaseloadAssignedCompEnrollRow
            Return CType(Me.NewRow,CaseloadAssignedCompEnrollRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CaseloadAssignedCompEnrollRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CaseloadAssignedCompEnrollRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CaseloadAssignedCompEnrollRowChanged(Me, New CaseloadAssignedCompEnrollRowChangeEvent(CType(e.Row,CaseloadAssignedCompEnrollRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CaseloadAssignedCompEnrollRowChanging(Me, New CaseloadAssignedCompEnrollRowChangeEvent(CType(e.Row,CaseloadAssignedCompEnrollRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CaseloadAssignedCompEnrollRowDeleted(Me, New CaseloadAssignedCompEnrollRowChangeEvent(CType(e.Row,CaseloadAssignedCompEnrollRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CaseloadAssignedCompEnrollRowDeleting(Me, New CaseloadAssignedCompEnrollRowChangeEvent(CType(e.Row,CaseloadAssignedCompEnrollRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCaseloadAssignedCompEnrollRow(ByVal row As CaseloadAssignedCompEnrollRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCaseloadAssignedComparisonEnroll = New dsCaseloadAssignedComparisonEnroll()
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
            attribute2.FixedValue = "CaseloadAssignedCompEnrollDataTable"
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
    Partial Public Class CaseloadAssignedCompEnrollStateDataTable
        Inherits Global.System.Data.TypedTableBase(Of CaseloadAssignedCompEnrollStateRow)
        
        Private columnPRIORITY As Global.System.Data.DataColumn
        
        Private columnWICSTATUS As Global.System.Data.DataColumn
        
        Private columnOCT As Global.System.Data.DataColumn
        
        Private columnNOV As Global.System.Data.DataColumn
        
        Private columnDECC As Global.System.Data.DataColumn
        
        Private columnJAN As Global.System.Data.DataColumn
        
        Private columnFEB As Global.System.Data.DataColumn
        
        Private columnMAR As Global.System.Data.DataColumn
        
        Private columnAPR As Global.System.Data.DataColumn
        
        Private columnMAY As Global.System.Data.DataColumn
        
        Private columnJUN As Global.System.Data.DataColumn
        
        Private columnJUL As Global.System.Data.DataColumn
        
        Private columnAUG As Global.System.Data.DataColumn
        
        Private columnSEP As Global.System.Data.DataColumn
        
        Private columnTYPE As Global.System.Data.DataColumn
        
        Private columnCASELOADASSIGNED As Global.System.Data.DataColumn
        
        Private columnWICSTATUSCASELOADASSIGNED As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CaseloadAssignedCompEnrollState"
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
        Public ReadOnly Property PRIORITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIORITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WICSTATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICSTATUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DECCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDECC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JANColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJAN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FEBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFEB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property APRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JUNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJUN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JULColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJUL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AUGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CASELOADASSIGNEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCASELOADASSIGNED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WICSTATUSCASELOADASSIGNEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICSTATUSCASELOADASSIGNED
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CaseloadAssignedCompEnrollStateRow
            Get
                Return CType(Me.Rows(index),CaseloadAssignedCompEnrollStateRow)
            End Get
        End Property
        
        Public Event CaseloadAssignedCompEnrollStateRowChanging As CaseloadAssignedCompEnrollStateRowChangeEventHandler
        
        Public Event CaseloadAssignedCompEnrollStateRowChanged As CaseloadAssignedCompEnrollStateRowChangeEventHandler
        
        Public Event CaseloadAssignedCompEnrollStateRowDeleting As CaseloadAssignedCompEnrollStateRowChangeEventHandler
        
        Public Event CaseloadAssignedCompEnrollStateRowDeleted As CaseloadAssignedCompEnrollStateRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCaseloadAssignedCompEnrollStateRow(ByVal row As CaseloadAssignedCompEnrollStateRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCaseloadAssignedCompEnrollStateRow(ByVal PRIORITY As String, ByVal WICSTATUS As String, ByVal OCT As Integer, ByVal NOV As Integer, ByVal DECC As Integer, ByVal JAN As Integer, ByVal FEB As Integer, ByVal MAR As Integer, ByVal APR As Integer, ByVal MAY As Integer, ByVal JUN As Integer, ByVal JUL As Integer, ByVal AUG As Integer, ByVal SEP As Integer, ByVal TYPE As String, ByVal CASELOADASSIGNED As Long, ByVal WICSTATUSCASELOADASSIGNED As Long) As CaseloadAssignedCompEnrollStateRow
            Dim rowCaseloadAssignedCompEnrollStateRow As CaseloadAssignedCompEnrollStateRow = CType(Me.NewRow,CaseloadAssignedCompEnrollStateRow)
            Dim columnValuesArray() As Object = New Object() {PRIORITY, WICSTATUS, OCT, NOV, DECC, JAN, FEB, MAR, APR, MAY, JUN, JUL, AUG, SEP, TYPE, CASELOADASSIGNED, WICSTATUSCASELOADASSIGNED}
            rowCaseloadAssignedCompEnrollStateRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCaseloadAssignedCompEnrollStateRow)
            Return rowCaseloadAssignedCompEnrollStateRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CaseloadAssignedCompEnrollStateDataTable = CType(MyBase.Clone,CaseloadAssignedCompEnrollStateDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CaseloadAssignedCompEnrollStateDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPRIORITY = MyBase.Columns("PRIORITY")
            Me.columnWICSTATUS = MyBase.Columns("WICSTATUS")
            Me.columnOCT = MyBase.Columns("OCT")
            Me.columnNOV = MyBase.Columns("NOV")
            Me.columnDECC = MyBase.Columns("DECC")
            Me.columnJAN = MyBase.Columns("JAN")
            Me.columnFEB = MyBase.Columns("FEB")
            Me.columnMAR = MyBase.Columns("MAR")
            Me.columnAPR = MyBase.Columns("APR")
            Me.columnMAY = MyBase.Columns("MAY")
            Me.columnJUN = MyBase.Columns("JUN")
            Me.columnJUL = MyBase.Columns("JUL")
            Me.columnAUG = MyBase.Columns("AUG")
            Me.columnSEP = MyBase.Columns("SEP")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnCASELOADASSIGNED = MyBase.Columns("CASELOADASSIGNED")
            Me.columnWICSTATUSCASELOADASSIGNED = MyBase.Columns("WICSTATUSCASELOADASSIGNED")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPRIORITY = New Global.System.Data.DataColumn("PRIORITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIORITY)
            Me.columnWICSTATUS = New Global.System.Data.DataColumn("WICSTATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICSTATUS)
            Me.columnOCT = New Global.System.Data.DataColumn("OCT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCT)
            Me.columnNOV = New Global.System.Data.DataColumn("NOV", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOV)
            Me.columnDECC = New Global.System.Data.DataColumn("DECC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDECC)
            Me.columnJAN = New Global.System.Data.DataColumn("JAN", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJAN)
            Me.columnFEB = New Global.System.Data.DataColumn("FEB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFEB)
            Me.columnMAR = New Global.System.Data.DataColumn("MAR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAR)
            Me.columnAPR = New Global.System.Data.DataColumn("APR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPR)
            Me.columnMAY = New Global.System.Data.DataColumn("MAY", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAY)
            Me.columnJUN = New Global.System.Data.DataColumn("JUN", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJUN)
            Me.columnJUL = New Global.System.Data.DataColumn("JUL", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJUL)
            Me.columnAUG = New Global.System.Data.DataColumn("AUG", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUG)
            Me.columnSEP = New Global.System.Data.DataColumn("SEP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEP)
            Me.columnTYPE = New Global.System.Data.DataColumn("TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE)
            Me.columnCASELOADASSIGNED = New Global.System.Data.DataColumn("CASELOADASSIGNED", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCASELOADASSIGNED)
            Me.columnWICSTATUSCASELOADASSIGNED = New Global.System.Data.DataColumn("WICSTATUSCASELOADASSIGNED", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICSTATUSCASELOADASSIGNED)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCaseloadAssignedCompEnrollStateRow() As CaseloadAssignedCompEnrollStateRow
            Return CType(Me.NewRow,CaseloadAssignedCompEnrollStateRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CaseloadAssignedCompEnrollStateRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CaseloadAssignedCompEnrollStateRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CaseloadAssignedCompEnrollStateRowChanged(Me, New CaseloadAssignedCompEnrollStateRowChangeEvent(CType(e.Row,CaseloadAssignedCompEnrollStateRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CaseloadAssignedCompEnrollStateRowChanging(Me, New CaseloadAssignedCompEnrollStateRowChangeEvent(CType(e.Row,CaseloadAssignedCompEnrollStateRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CaseloadAssignedCompEnrollStateRowDeleted(Me, New CaseloadAssignedCompEnrollStateRowChangeEvent(CType(e.Row,CaseloadAssignedCompEnrollStateRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CaseloadAssignedCompEnrollStateRowDeleting(Me, New CaseloadAssignedCompEnrollStateRowChangeEvent(CType(e.Row,CaseloadAssignedCompEnrollStateRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCaseloadAssignedCompEnrollStateRow(ByVal row As CaseloadAssignedCompEnrollStateRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCaseloadAssignedComparisonEnroll = New dsCaseloadAssignedComparisonEnroll()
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
            attribute2.FixedValue = "CaseloadAssignedCompEnrollStateDataTable"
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
    Partial Public Class CaseloadAssignedCompEnrollRow
        Inherits Global.System.Data.DataRow
        
        Private tableCaseloadAssignedCompEnroll As CaseloadAssignedCompEnrollDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCaseloadAssignedCompEnroll = CType(Me.Table,CaseloadAssignedCompEnrollDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyId() As String
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.AgencyIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyId' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.AgencyIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NAME' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERVICESITEID() As String
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.SERVICESITEIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SERVICESITEID' in table 'CaseloadAssignedCompEnroll' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.SERVICESITEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERVICESITENAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.SERVICESITENAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SERVICESITENAME' in table 'CaseloadAssignedCompEnroll' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.SERVICESITENAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PRIORITY() As String
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.PRIORITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PRIORITY' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.PRIORITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICSTATUS() As String
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.WICSTATUSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WICSTATUS' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.WICSTATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.OCTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCT' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.OCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOV() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.NOVColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOV' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.NOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DECC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.DECCColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DECC' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.DECCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JAN() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.JANColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JAN' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.JANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FEB() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.FEBColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FEB' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.FEBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.MARColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAR' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.MARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.APRColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APR' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.APRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAY() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.MAYColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAY' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.MAYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUN() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.JUNColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUN' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.JUNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.JULColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUL' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.JULColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUG() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.AUGColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUG' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.AUGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.SEPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEP' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.SEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TYPE() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.TYPEColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TYPE' in table 'CaseloadAssignedCompEnroll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CASELOADASSIGNED() As Long
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.CASELOADASSIGNEDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CASELOADASSIGNED' in table 'CaseloadAssignedCompEnroll' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.CASELOADASSIGNEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICSTATUSCASELOADASSIGNED() As Long
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnroll.WICSTATUSCASELOADASSIGNEDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WICSTATUSCASELOADASSIGNED' in table 'CaseloadAssignedCompEnr"& _ 
                            "oll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnroll.WICSTATUSCASELOADASSIGNEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIdNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.AgencyIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIdNull()
            Me(Me.tableCaseloadAssignedCompEnroll.AgencyIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNAMENull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNAMENull()
            Me(Me.tableCaseloadAssignedCompEnroll.NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERVICESITEIDNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.SERVICESITEIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERVICESITEIDNull()
            Me(Me.tableCaseloadAssignedCompEnroll.SERVICESITEIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERVICESITENAMENull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.SERVICESITENAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERVICESITENAMENull()
            Me(Me.tableCaseloadAssignedCompEnroll.SERVICESITENAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPRIORITYNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.PRIORITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPRIORITYNull()
            Me(Me.tableCaseloadAssignedCompEnroll.PRIORITYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWICSTATUSNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.WICSTATUSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWICSTATUSNull()
            Me(Me.tableCaseloadAssignedCompEnroll.WICSTATUSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCTNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.OCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCTNull()
            Me(Me.tableCaseloadAssignedCompEnroll.OCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOVNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.NOVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOVNull()
            Me(Me.tableCaseloadAssignedCompEnroll.NOVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDECCNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.DECCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDECCNull()
            Me(Me.tableCaseloadAssignedCompEnroll.DECCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJANNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.JANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJANNull()
            Me(Me.tableCaseloadAssignedCompEnroll.JANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFEBNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.FEBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFEBNull()
            Me(Me.tableCaseloadAssignedCompEnroll.FEBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMARNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.MARColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMARNull()
            Me(Me.tableCaseloadAssignedCompEnroll.MARColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPRNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.APRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPRNull()
            Me(Me.tableCaseloadAssignedCompEnroll.APRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAYNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.MAYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAYNull()
            Me(Me.tableCaseloadAssignedCompEnroll.MAYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJUNNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.JUNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJUNNull()
            Me(Me.tableCaseloadAssignedCompEnroll.JUNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJULNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.JULColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJULNull()
            Me(Me.tableCaseloadAssignedCompEnroll.JULColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAUGNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.AUGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAUGNull()
            Me(Me.tableCaseloadAssignedCompEnroll.AUGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEPNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.SEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEPNull()
            Me(Me.tableCaseloadAssignedCompEnroll.SEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTYPENull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.TYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTYPENull()
            Me(Me.tableCaseloadAssignedCompEnroll.TYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCASELOADASSIGNEDNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.CASELOADASSIGNEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCASELOADASSIGNEDNull()
            Me(Me.tableCaseloadAssignedCompEnroll.CASELOADASSIGNEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWICSTATUSCASELOADASSIGNEDNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnroll.WICSTATUSCASELOADASSIGNEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWICSTATUSCASELOADASSIGNEDNull()
            Me(Me.tableCaseloadAssignedCompEnroll.WICSTATUSCASELOADASSIGNEDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CaseloadAssignedCompEnrollStateRow
        Inherits Global.System.Data.DataRow
        
        Private tableCaseloadAssignedCompEnrollState As CaseloadAssignedCompEnrollStateDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCaseloadAssignedCompEnrollState = CType(Me.Table,CaseloadAssignedCompEnrollStateDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PRIORITY() As String
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.PRIORITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PRIORITY' in table 'CaseloadAssignedCompEnrollState' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.PRIORITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICSTATUS() As String
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.WICSTATUSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WICSTATUS' in table 'CaseloadAssignedCompEnrollState' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.WICSTATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.OCTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCT' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.OCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOV() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.NOVColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOV' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.NOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DECC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.DECCColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DECC' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.DECCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JAN() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.JANColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JAN' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.JANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FEB() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.FEBColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FEB' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.FEBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.MARColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAR' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.MARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.APRColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APR' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.APRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAY() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.MAYColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAY' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.MAYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUN() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.JUNColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUN' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.JUNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUL() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.JULColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUL' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.JULColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUG() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.AUGColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUG' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.AUGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.SEPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEP' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.SEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TYPE' in table 'CaseloadAssignedCompEnrollState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CASELOADASSIGNED() As Long
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.CASELOADASSIGNEDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CASELOADASSIGNED' in table 'CaseloadAssignedCompEnrollState'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.CASELOADASSIGNEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICSTATUSCASELOADASSIGNED() As Long
            Get
                Try 
                    Return CType(Me(Me.tableCaseloadAssignedCompEnrollState.WICSTATUSCASELOADASSIGNEDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WICSTATUSCASELOADASSIGNED' in table 'CaseloadAssignedCompEnro"& _ 
                            "llState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCaseloadAssignedCompEnrollState.WICSTATUSCASELOADASSIGNEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPRIORITYNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.PRIORITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPRIORITYNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.PRIORITYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWICSTATUSNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.WICSTATUSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWICSTATUSNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.WICSTATUSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCTNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.OCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCTNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.OCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOVNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.NOVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOVNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.NOVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDECCNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.DECCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDECCNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.DECCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJANNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.JANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJANNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.JANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFEBNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.FEBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFEBNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.FEBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMARNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.MARColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMARNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.MARColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPRNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.APRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPRNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.APRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAYNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.MAYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAYNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.MAYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJUNNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.JUNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJUNNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.JUNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJULNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.JULColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJULNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.JULColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAUGNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.AUGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAUGNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.AUGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEPNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.SEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEPNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.SEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTYPENull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.TYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTYPENull()
            Me(Me.tableCaseloadAssignedCompEnrollState.TYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCASELOADASSIGNEDNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.CASELOADASSIGNEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCASELOADASSIGNEDNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.CASELOADASSIGNEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWICSTATUSCASELOADASSIGNEDNull() As Boolean
            Return Me.IsNull(Me.tableCaseloadAssignedCompEnrollState.WICSTATUSCASELOADASSIGNEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWICSTATUSCASELOADASSIGNEDNull()
            Me(Me.tableCaseloadAssignedCompEnrollState.WICSTATUSCASELOADASSIGNEDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CaseloadAssignedCompEnrollRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CaseloadAssignedCompEnrollRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CaseloadAssignedCompEnrollRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CaseloadAssignedCompEnrollRow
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
    Public Class CaseloadAssignedCompEnrollStateRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CaseloadAssignedCompEnrollStateRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CaseloadAssignedCompEnrollStateRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CaseloadAssignedCompEnrollStateRow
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
