Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ds_ParticipantsForBatchDisplay"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class ds_ParticipantsForBatchDisplay
    Inherits Global.System.Data.DataSet
    
    Private tablePARTICIPANTSFORBATCH As PARTICIPANTSFORBATCHDataTable
    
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
            If (Not (ds.Tables("ParticipantsForBatch")) Is Nothing) Then
                MyBase.Tables.Add(New PARTICIPANTSFORBATCHDataTable(ds.Tables("ParticipantsForBatch")))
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
    Public ReadOnly Property PARTICIPANTSFORBATCH() As PARTICIPANTSFORBATCHDataTable
        Get
            Return Me.tablePARTICIPANTSFORBATCH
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
        Dim cln As ds_ParticipantsForBatchDisplay = CType(MyBase.Clone,ds_ParticipantsForBatchDisplay)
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
            If (Not (ds.Tables("ParticipantsForBatch")) Is Nothing) Then
                MyBase.Tables.Add(New PARTICIPANTSFORBATCHDataTable(ds.Tables("ParticipantsForBatch")))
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
        Me.tablePARTICIPANTSFORBATCH = CType(MyBase.Tables("ParticipantsForBatch"),PARTICIPANTSFORBATCHDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePARTICIPANTSFORBATCH) Is Nothing) Then
                Me.tablePARTICIPANTSFORBATCH.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "ds_ParticipantsForBatchDisplay"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablePARTICIPANTSFORBATCH = New PARTICIPANTSFORBATCHDataTable()
        MyBase.Tables.Add(Me.tablePARTICIPANTSFORBATCH)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePARTICIPANTSFORBATCH() As Boolean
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
        Dim ds As ds_ParticipantsForBatchDisplay = New ds_ParticipantsForBatchDisplay()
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
    
    Public Delegate Sub PARTICIPANTSFORBATCHRowChangeEventHandler(ByVal sender As Object, ByVal e As PARTICIPANTSFORBATCHRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PARTICIPANTSFORBATCHDataTable
        Inherits Global.System.Data.TypedTableBase(Of PARTICIPANTSFORBATCHRow)
        
        Private columnSTATEWICID As Global.System.Data.DataColumn
        
        Private columnHOUSEHOLDID As Global.System.Data.DataColumn
        
        Private columnLASTNAME As Global.System.Data.DataColumn
        
        Private columnFIRSTNAME As Global.System.Data.DataColumn
        
        Private columnMIDDLEINITIAL As Global.System.Data.DataColumn
        
        Private columnCITY As Global.System.Data.DataColumn
        
        Private columnCLINIC As Global.System.Data.DataColumn
        
        Private columnDOB As Global.System.Data.DataColumn
        
        Private columnLASTLDTU As Global.System.Data.DataColumn
        
        Private columnCATEGORY As Global.System.Data.DataColumn
        
        Private columnCERTENDDATE As Global.System.Data.DataColumn
        
        Private columnMIDCERTDUEDATE As Global.System.Data.DataColumn
        
        Private columnIssuanceFrequency As Global.System.Data.DataColumn
        
        Private columnLASTNUTEDU As Global.System.Data.DataColumn
        
        Private columnLASTANTHROP As Global.System.Data.DataColumn
        
        Private columnLASTBLOODWORK As Global.System.Data.DataColumn
        
        Private columnREADY As Global.System.Data.DataColumn
        
        Private columnISSUES As Global.System.Data.DataColumn
        
        Private columnCERTSTARTDATE As Global.System.Data.DataColumn
        
        Private columnCLINICID As Global.System.Data.DataColumn
        
        Private columnAGENCYID As Global.System.Data.DataColumn
        
        Private columnCERTTERMREASON As Global.System.Data.DataColumn
        
        Private columnISTERMED As Global.System.Data.DataColumn
        
        Private columnISSUES2 As Global.System.Data.DataColumn
        
        Private columnISBATCH As Global.System.Data.DataColumn
        
        Private columnISSELECTED As Global.System.Data.DataColumn
        
        Private columnCERTIFICATIONID As Global.System.Data.DataColumn
        
        Private columnPFDTU1 As Global.System.Data.DataColumn
        
        Private columnFDTU1 As Global.System.Data.DataColumn
        
        Private columnLDTU1 As Global.System.Data.DataColumn
        
        Private columnFDTU2 As Global.System.Data.DataColumn
        
        Private columnLDTU2 As Global.System.Data.DataColumn
        
        Private columnFDTU3 As Global.System.Data.DataColumn
        
        Private columnLDTU3 As Global.System.Data.DataColumn
        
        Private columnFDTU4 As Global.System.Data.DataColumn
        
        Private columnLDTU4 As Global.System.Data.DataColumn
        
        Private columnSuggestedCuttoffDate As Global.System.Data.DataColumn
        
        Private columnCertTermReasonDesc As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ParticipantsForBatch"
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
        Public ReadOnly Property STATEWICIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATEWICID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HOUSEHOLDIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHOUSEHOLDID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LASTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLASTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIRSTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIRSTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MIDDLEINITIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMIDDLEINITIAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CLINICColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLINIC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DOBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LASTLDTUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLASTLDTU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CATEGORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCATEGORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CERTENDDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCERTENDDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MIDCERTDUEDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMIDCERTDUEDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuanceFrequencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuanceFrequency
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LASTNUTEDUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLASTNUTEDU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LASTANTHROPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLASTANTHROP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LASTBLOODWORKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLASTBLOODWORK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property READYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREADY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ISSUESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISSUES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CERTSTARTDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCERTSTARTDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CLINICIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLINICID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGENCYIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGENCYID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CERTTERMREASONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCERTTERMREASON
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ISTERMEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISTERMED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ISSUES2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnISSUES2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ISBATCHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISBATCH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ISSELECTEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISSELECTED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CERTIFICATIONIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCERTIFICATIONID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PFDTU1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPFDTU1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTU1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTU1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTU2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTU2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTU3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTU3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTU4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTU4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SuggestedCuttoffDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuggestedCuttoffDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CertTermReasonDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCertTermReasonDesc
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As PARTICIPANTSFORBATCHRow
            Get
                Return CType(Me.Rows(index),PARTICIPANTSFORBATCHRow)
            End Get
        End Property
        
        Public Event PARTICIPANTSFORBATCHRowChanging As PARTICIPANTSFORBATCHRowChangeEventHandler
        
        Public Event PARTICIPANTSFORBATCHRowChanged As PARTICIPANTSFORBATCHRowChangeEventHandler
        
        Public Event PARTICIPANTSFORBATCHRowDeleting As PARTICIPANTSFORBATCHRowChangeEventHandler
        
        Public Event PARTICIPANTSFORBATCHRowDeleted As PARTICIPANTSFORBATCHRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddPARTICIPANTSFORBATCHRow(ByVal row As PARTICIPANTSFORBATCHRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddPARTICIPANTSFORBATCHRow(ByVal STATEWICID As String, ByVal HOUSEHOLDID As String, ByVal LASTNAME As String, ByVal FIRSTNAME As String, ByVal MIDDLEINITIAL As String, ByVal CITY As String, ByVal CLINIC As String, ByVal DOB As Date, ByVal LASTLDTU As Date, ByVal CATEGORY As String, ByVal CERTENDDATE As Date, ByVal MIDCERTDUEDATE As Date, ByVal IssuanceFrequency As String, ByVal LASTNUTEDU As Date, ByVal LASTANTHROP As Date, ByVal LASTBLOODWORK As Date, ByVal READY As String, ByVal ISSUES As String, ByVal CERTSTARTDATE As Date, ByVal CLINICID As String, ByVal AGENCYID As String, ByVal CERTTERMREASON As String, ByVal ISTERMED As String, ByVal ISSUES2 As String, ByVal ISBATCH As String, ByVal ISSELECTED As Boolean, ByVal CERTIFICATIONID As Decimal, ByVal PFDTU1 As String, ByVal FDTU1 As String, ByVal LDTU1 As String, ByVal FDTU2 As String, ByVal LDTU2 As String, ByVal FDTU3 As String, ByVal LDTU3 As String, ByVal FDTU4 As String, ByVal LDTU4 As String, ByVal SuggestedCuttoffDate As String, ByVal CertTermReasonDesc As String) As PARTICIPANTSFORBATCHRow
            Dim rowPARTICIPANTSFORBATCHRow As PARTICIPANTSFORBATCHRow = CType(Me.NewRow,PARTICIPANTSFORBATCHRow)
            Dim columnValuesArray() As Object = New Object() {STATEWICID, HOUSEHOLDID, LASTNAME, FIRSTNAME, MIDDLEINITIAL, CITY, CLINIC, DOB, LASTLDTU, CATEGORY, CERTENDDATE, MIDCERTDUEDATE, IssuanceFrequency, LASTNUTEDU, LASTANTHROP, LASTBLOODWORK, READY, ISSUES, CERTSTARTDATE, CLINICID, AGENCYID, CERTTERMREASON, ISTERMED, ISSUES2, ISBATCH, ISSELECTED, CERTIFICATIONID, PFDTU1, FDTU1, LDTU1, FDTU2, LDTU2, FDTU3, LDTU3, FDTU4, LDTU4, SuggestedCuttoffDate, CertTermReasonDesc}
            rowPARTICIPANTSFORBATCHRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPARTICIPANTSFORBATCHRow)
            Return rowPARTICIPANTSFORBATCHRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBySTATEWICID(ByVal STATEWICID As String) As PARTICIPANTSFORBATCHRow
            Return CType(Me.Rows.Find(New Object() {STATEWICID}),PARTICIPANTSFORBATCHRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PARTICIPANTSFORBATCHDataTable = CType(MyBase.Clone,PARTICIPANTSFORBATCHDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PARTICIPANTSFORBATCHDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSTATEWICID = MyBase.Columns("STATEWICID")
            Me.columnHOUSEHOLDID = MyBase.Columns("HOUSEHOLDID")
            Me.columnLASTNAME = MyBase.Columns("LASTNAME")
            Me.columnFIRSTNAME = MyBase.Columns("FIRSTNAME")
            Me.columnMIDDLEINITIAL = MyBase.Columns("MIDDLEINITIAL")
            Me.columnCITY = MyBase.Columns("CITY")
            Me.columnCLINIC = MyBase.Columns("CLINIC")
            Me.columnDOB = MyBase.Columns("DOB")
            Me.columnLASTLDTU = MyBase.Columns("LASTLDTU")
            Me.columnCATEGORY = MyBase.Columns("CATEGORY")
            Me.columnCERTENDDATE = MyBase.Columns("CERTENDDATE")
            Me.columnMIDCERTDUEDATE = MyBase.Columns("MIDCERTDUEDATE")
            Me.columnIssuanceFrequency = MyBase.Columns("IssuanceFrequency")
            Me.columnLASTNUTEDU = MyBase.Columns("LASTNUTEDU")
            Me.columnLASTANTHROP = MyBase.Columns("LASTANTHROP")
            Me.columnLASTBLOODWORK = MyBase.Columns("LASTBLOODWORK")
            Me.columnREADY = MyBase.Columns("READY")
            Me.columnISSUES = MyBase.Columns("ISSUES")
            Me.columnCERTSTARTDATE = MyBase.Columns("CERTSTARTDATE")
            Me.columnCLINICID = MyBase.Columns("CLINICID")
            Me.columnAGENCYID = MyBase.Columns("AGENCYID")
            Me.columnCERTTERMREASON = MyBase.Columns("CERTTERMREASON")
            Me.columnISTERMED = MyBase.Columns("ISTERMED")
            Me.columnISSUES2 = MyBase.Columns("ISSUES2")
            Me.columnISBATCH = MyBase.Columns("ISBATCH")
            Me.columnISSELECTED = MyBase.Columns("ISSELECTED")
            Me.columnCERTIFICATIONID = MyBase.Columns("CERTIFICATIONID")
            Me.columnPFDTU1 = MyBase.Columns("PFDTU1")
            Me.columnFDTU1 = MyBase.Columns("FDTU1")
            Me.columnLDTU1 = MyBase.Columns("LDTU1")
            Me.columnFDTU2 = MyBase.Columns("FDTU2")
            Me.columnLDTU2 = MyBase.Columns("LDTU2")
            Me.columnFDTU3 = MyBase.Columns("FDTU3")
            Me.columnLDTU3 = MyBase.Columns("LDTU3")
            Me.columnFDTU4 = MyBase.Columns("FDTU4")
            Me.columnLDTU4 = MyBase.Columns("LDTU4")
            Me.columnSuggestedCuttoffDate = MyBase.Columns("SuggestedCuttoffDate")
            Me.columnCertTermReasonDesc = MyBase.Columns("CertTermReasonDesc")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSTATEWICID = New Global.System.Data.DataColumn("STATEWICID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATEWICID)
            Me.columnHOUSEHOLDID = New Global.System.Data.DataColumn("HOUSEHOLDID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOUSEHOLDID)
            Me.columnLASTNAME = New Global.System.Data.DataColumn("LASTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLASTNAME)
            Me.columnFIRSTNAME = New Global.System.Data.DataColumn("FIRSTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIRSTNAME)
            Me.columnMIDDLEINITIAL = New Global.System.Data.DataColumn("MIDDLEINITIAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIDDLEINITIAL)
            Me.columnCITY = New Global.System.Data.DataColumn("CITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCITY)
            Me.columnCLINIC = New Global.System.Data.DataColumn("CLINIC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLINIC)
            Me.columnDOB = New Global.System.Data.DataColumn("DOB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOB)
            Me.columnLASTLDTU = New Global.System.Data.DataColumn("LASTLDTU", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLASTLDTU)
            Me.columnCATEGORY = New Global.System.Data.DataColumn("CATEGORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCATEGORY)
            Me.columnCERTENDDATE = New Global.System.Data.DataColumn("CERTENDDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCERTENDDATE)
            Me.columnMIDCERTDUEDATE = New Global.System.Data.DataColumn("MIDCERTDUEDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIDCERTDUEDATE)
            Me.columnIssuanceFrequency = New Global.System.Data.DataColumn("IssuanceFrequency", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuanceFrequency)
            Me.columnLASTNUTEDU = New Global.System.Data.DataColumn("LASTNUTEDU", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLASTNUTEDU)
            Me.columnLASTANTHROP = New Global.System.Data.DataColumn("LASTANTHROP", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLASTANTHROP)
            Me.columnLASTBLOODWORK = New Global.System.Data.DataColumn("LASTBLOODWORK", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLASTBLOODWORK)
            Me.columnREADY = New Global.System.Data.DataColumn("READY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREADY)
            Me.columnISSUES = New Global.System.Data.DataColumn("ISSUES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISSUES)
            Me.columnCERTSTARTDATE = New Global.System.Data.DataColumn("CERTSTARTDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCERTSTARTDATE)
            Me.columnCLINICID = New Global.System.Data.DataColumn("CLINICID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLINICID)
            Me.columnAGENCYID = New Global.System.Data.DataColumn("AGENCYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGENCYID)
            Me.columnCERTTERMREASON = New Global.System.Data.DataColumn("CERTTERMREASON", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCERTTERMREASON)
            Me.columnISTERMED = New Global.System.Data.DataColumn("ISTERMED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISTERMED)
            Me.columnISSUES2 = New Global.System.Data.DataColumn("ISSUES2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISSUES2)
            Me.columnISBATCH = New Global.System.Data.DataColumn("ISBATCH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISBATCH)
            Me.columnISSELECTED = New Global.System.Data.DataColumn("ISSELECTED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISSELECTED)
            Me.columnCERTIFICATIONID = New Global.System.Data.DataColumn("CERTIFICATIONID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCERTIFICATIONID)
            Me.columnPFDTU1 = New Global.System.Data.DataColumn("PFDTU1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPFDTU1)
            Me.columnFDTU1 = New Global.System.Data.DataColumn("FDTU1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU1)
            Me.columnLDTU1 = New Global.System.Data.DataColumn("LDTU1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU1)
            Me.columnFDTU2 = New Global.System.Data.DataColumn("FDTU2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU2)
            Me.columnLDTU2 = New Global.System.Data.DataColumn("LDTU2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU2)
            Me.columnFDTU3 = New Global.System.Data.DataColumn("FDTU3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU3)
            Me.columnLDTU3 = New Global.System.Data.DataColumn("LDTU3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU3)
            Me.columnFDTU4 = New Global.System.Data.DataColumn("FDTU4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU4)
            Me.columnLDTU4 = New Global.System.Data.DataColumn("LDTU4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU4)
            Me.columnSuggestedCuttoffDate = New Global.System.Data.DataColumn("SuggestedCuttoffDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuggestedCuttoffDate)
            Me.columnCertTermReasonDesc = New Global.System.Data.DataColumn("CertTermReasonDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCertTermReasonDesc)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSTATEWICID}, true))
            Me.columnSTATEWICID.AllowDBNull = false
            Me.columnSTATEWICID.Unique = true
            Me.columnSTATEWICID.MaxLength = 8
            Me.columnHOUSEHOLDID.MaxLength = 8
            Me.columnLASTNAME.MaxLength = 25
            Me.columnFIRSTNAME.MaxLength = 20
            Me.columnMIDDLEINITIAL.MaxLength = 1
            Me.columnCITY.MaxLength = 30
            Me.columnCLINIC.MaxLength = 50
            Me.columnCATEGORY.MaxLength = 1
            Me.columnIssuanceFrequency.MaxLength = 1
            Me.columnREADY.MaxLength = 10
            Me.columnISSUES.MaxLength = 2147483647
            Me.columnCLINICID.MaxLength = 3
            Me.columnAGENCYID.MaxLength = 3
            Me.columnCERTTERMREASON.MaxLength = 1
            Me.columnISSUES2.MaxLength = 2147483647
            Me.columnPFDTU1.MaxLength = 20
            Me.columnFDTU1.MaxLength = 20
            Me.columnLDTU1.MaxLength = 20
            Me.columnFDTU2.MaxLength = 20
            Me.columnLDTU2.MaxLength = 20
            Me.columnFDTU3.MaxLength = 20
            Me.columnLDTU3.MaxLength = 20
            Me.columnFDTU4.MaxLength = 20
            Me.columnLDTU4.MaxLength = 20
            Me.columnSuggestedCuttoffDate.MaxLength = 50
            Me.ExtendedProperties.Add("Generator_RowClassName", "PARTICIPANTSFORBATCHRow")
            Me.ExtendedProperties.Add("Generator_RowEvArgName", "PARTICIPANTSFORBATCHRowChangeEvent")
            Me.ExtendedProperties.Add("Generator_RowEvHandlerName", "PARTICIPANTSFORBATCHRowChangeEventHandler")
            Me.ExtendedProperties.Add("Generator_TableClassName", "PARTICIPANTSFORBATCHDataTable")
            Me.ExtendedProperties.Add("Generator_TablePropName", "PARTICIPANTSFORBATCH")
            Me.ExtendedProperties.Add("Generator_TableVarName", "tablePARTICIPANTSFORBATCH")
            Me.ExtendedProperties.Add("Generator_UserTableName", "ParticipantsForBatch")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewPARTICIPANTSFORBATCHRow() As PARTICIPANTSFORBATCHRow
            Return CType(Me.NewRow,PARTICIPANTSFORBATCHRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PARTICIPANTSFORBATCHRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PARTICIPANTSFORBATCHRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PARTICIPANTSFORBATCHRowChanged(Me, New PARTICIPANTSFORBATCHRowChangeEvent(CType(e.Row,PARTICIPANTSFORBATCHRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PARTICIPANTSFORBATCHRowChanging(Me, New PARTICIPANTSFORBATCHRowChangeEvent(CType(e.Row,PARTICIPANTSFORBATCHRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PARTICIPANTSFORBATCHRowDeleted(Me, New PARTICIPANTSFORBATCHRowChangeEvent(CType(e.Row,PARTICIPANTSFORBATCHRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PARTICIPANTSFORBATCHRowDeleting(Me, New PARTICIPANTSFORBATCHRowChangeEvent(CType(e.Row,PARTICIPANTSFORBATCHRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovePARTICIPANTSFORBATCHRow(ByVal row As PARTICIPANTSFORBATCHRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ds_ParticipantsForBatchDisplay = New ds_ParticipantsForBatchDisplay()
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
            attribute2.FixedValue = "PARTICIPANTSFORBATCHDataTable"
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
    Partial Public Class PARTICIPANTSFORBATCHRow
        Inherits Global.System.Data.DataRow
        
        Private tablePARTICIPANTSFORBATCH As PARTICIPANTSFORBATCHDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePARTICIPANTSFORBATCH = CType(Me.Table,PARTICIPANTSFORBATCHDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATEWICID() As String
            Get
                Return CType(Me(Me.tablePARTICIPANTSFORBATCH.STATEWICIDColumn),String)
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.STATEWICIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HOUSEHOLDID() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.HOUSEHOLDIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HOUSEHOLDID' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.HOUSEHOLDIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LASTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.LASTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LASTNAME' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.LASTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FIRSTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.FIRSTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIRSTNAME' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.FIRSTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MIDDLEINITIAL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.MIDDLEINITIALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MIDDLEINITIAL' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.MIDDLEINITIALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CITY() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.CITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CITY' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.CITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CLINIC() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.CLINICColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CLINIC' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.CLINICColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DOB() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.DOBColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DOB' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.DOBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LASTLDTU() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.LASTLDTUColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LASTLDTU' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.LASTLDTUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CATEGORY() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.CATEGORYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CATEGORY' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.CATEGORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CERTENDDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.CERTENDDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CERTENDDATE' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.CERTENDDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MIDCERTDUEDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.MIDCERTDUEDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MIDCERTDUEDATE' in table 'ParticipantsForBatch' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.MIDCERTDUEDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssuanceFrequency() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.IssuanceFrequencyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssuanceFrequency' in table 'ParticipantsForBatch' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.IssuanceFrequencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LASTNUTEDU() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.LASTNUTEDUColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LASTNUTEDU' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.LASTNUTEDUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LASTANTHROP() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.LASTANTHROPColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LASTANTHROP' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.LASTANTHROPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LASTBLOODWORK() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.LASTBLOODWORKColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LASTBLOODWORK' in table 'ParticipantsForBatch' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.LASTBLOODWORKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property READY() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.READYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'READY' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.READYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISSUES() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.ISSUESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISSUES' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.ISSUESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CERTSTARTDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.CERTSTARTDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CERTSTARTDATE' in table 'ParticipantsForBatch' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.CERTSTARTDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CLINICID() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.CLINICIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CLINICID' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.CLINICIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGENCYID() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.AGENCYIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGENCYID' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.AGENCYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CERTTERMREASON() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.CERTTERMREASONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CERTTERMREASON' in table 'ParticipantsForBatch' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.CERTTERMREASONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISTERMED() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.ISTERMEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISTERMED' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.ISTERMEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISSUES2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.ISSUES2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISSUES2' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.ISSUES2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISBATCH() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.ISBATCHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISBATCH' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.ISBATCHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISSELECTED() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.ISSELECTEDColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISSELECTED' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.ISSELECTEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CERTIFICATIONID() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.CERTIFICATIONIDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CERTIFICATIONID' in table 'ParticipantsForBatch' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.CERTIFICATIONIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PFDTU1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.PFDTU1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PFDTU1' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.PFDTU1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.FDTU1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU1' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.FDTU1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.LDTU1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU1' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.LDTU1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.FDTU2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU2' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.FDTU2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.LDTU2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU2' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.LDTU2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.FDTU3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU3' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.FDTU3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU3() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.LDTU3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU3' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.LDTU3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.FDTU4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU4' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.FDTU4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU4() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.LDTU4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU4' in table 'ParticipantsForBatch' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.LDTU4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SuggestedCuttoffDate() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.SuggestedCuttoffDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SuggestedCuttoffDate' in table 'ParticipantsForBatch' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.SuggestedCuttoffDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CertTermReasonDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tablePARTICIPANTSFORBATCH.CertTermReasonDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CertTermReasonDesc' in table 'ParticipantsForBatch' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablePARTICIPANTSFORBATCH.CertTermReasonDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHOUSEHOLDIDNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.HOUSEHOLDIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHOUSEHOLDIDNull()
            Me(Me.tablePARTICIPANTSFORBATCH.HOUSEHOLDIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLASTNAMENull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.LASTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLASTNAMENull()
            Me(Me.tablePARTICIPANTSFORBATCH.LASTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFIRSTNAMENull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.FIRSTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFIRSTNAMENull()
            Me(Me.tablePARTICIPANTSFORBATCH.FIRSTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMIDDLEINITIALNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.MIDDLEINITIALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMIDDLEINITIALNull()
            Me(Me.tablePARTICIPANTSFORBATCH.MIDDLEINITIALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCITYNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.CITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCITYNull()
            Me(Me.tablePARTICIPANTSFORBATCH.CITYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCLINICNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.CLINICColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCLINICNull()
            Me(Me.tablePARTICIPANTSFORBATCH.CLINICColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDOBNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.DOBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDOBNull()
            Me(Me.tablePARTICIPANTSFORBATCH.DOBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLASTLDTUNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.LASTLDTUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLASTLDTUNull()
            Me(Me.tablePARTICIPANTSFORBATCH.LASTLDTUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCATEGORYNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.CATEGORYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCATEGORYNull()
            Me(Me.tablePARTICIPANTSFORBATCH.CATEGORYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCERTENDDATENull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.CERTENDDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCERTENDDATENull()
            Me(Me.tablePARTICIPANTSFORBATCH.CERTENDDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMIDCERTDUEDATENull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.MIDCERTDUEDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMIDCERTDUEDATENull()
            Me(Me.tablePARTICIPANTSFORBATCH.MIDCERTDUEDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuanceFrequencyNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.IssuanceFrequencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuanceFrequencyNull()
            Me(Me.tablePARTICIPANTSFORBATCH.IssuanceFrequencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLASTNUTEDUNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.LASTNUTEDUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLASTNUTEDUNull()
            Me(Me.tablePARTICIPANTSFORBATCH.LASTNUTEDUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLASTANTHROPNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.LASTANTHROPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLASTANTHROPNull()
            Me(Me.tablePARTICIPANTSFORBATCH.LASTANTHROPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLASTBLOODWORKNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.LASTBLOODWORKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLASTBLOODWORKNull()
            Me(Me.tablePARTICIPANTSFORBATCH.LASTBLOODWORKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsREADYNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.READYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetREADYNull()
            Me(Me.tablePARTICIPANTSFORBATCH.READYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsISSUESNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.ISSUESColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetISSUESNull()
            Me(Me.tablePARTICIPANTSFORBATCH.ISSUESColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCERTSTARTDATENull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.CERTSTARTDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCERTSTARTDATENull()
            Me(Me.tablePARTICIPANTSFORBATCH.CERTSTARTDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCLINICIDNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.CLINICIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCLINICIDNull()
            Me(Me.tablePARTICIPANTSFORBATCH.CLINICIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGENCYIDNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.AGENCYIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGENCYIDNull()
            Me(Me.tablePARTICIPANTSFORBATCH.AGENCYIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCERTTERMREASONNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.CERTTERMREASONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCERTTERMREASONNull()
            Me(Me.tablePARTICIPANTSFORBATCH.CERTTERMREASONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsISTERMEDNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.ISTERMEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetISTERMEDNull()
            Me(Me.tablePARTICIPANTSFORBATCH.ISTERMEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsISSUES2Null() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.ISSUES2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetISSUES2Null()
            Me(Me.tablePARTICIPANTSFORBATCH.ISSUES2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsISBATCHNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.ISBATCHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetISBATCHNull()
            Me(Me.tablePARTICIPANTSFORBATCH.ISBATCHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsISSELECTEDNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.ISSELECTEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetISSELECTEDNull()
            Me(Me.tablePARTICIPANTSFORBATCH.ISSELECTEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCERTIFICATIONIDNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.CERTIFICATIONIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCERTIFICATIONIDNull()
            Me(Me.tablePARTICIPANTSFORBATCH.CERTIFICATIONIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPFDTU1Null() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.PFDTU1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPFDTU1Null()
            Me(Me.tablePARTICIPANTSFORBATCH.PFDTU1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTU1Null() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.FDTU1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTU1Null()
            Me(Me.tablePARTICIPANTSFORBATCH.FDTU1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTU1Null() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.LDTU1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTU1Null()
            Me(Me.tablePARTICIPANTSFORBATCH.LDTU1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTU2Null() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.FDTU2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTU2Null()
            Me(Me.tablePARTICIPANTSFORBATCH.FDTU2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTU2Null() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.LDTU2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTU2Null()
            Me(Me.tablePARTICIPANTSFORBATCH.LDTU2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTU3Null() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.FDTU3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTU3Null()
            Me(Me.tablePARTICIPANTSFORBATCH.FDTU3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTU3Null() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.LDTU3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTU3Null()
            Me(Me.tablePARTICIPANTSFORBATCH.LDTU3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTU4Null() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.FDTU4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTU4Null()
            Me(Me.tablePARTICIPANTSFORBATCH.FDTU4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTU4Null() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.LDTU4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTU4Null()
            Me(Me.tablePARTICIPANTSFORBATCH.LDTU4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSuggestedCuttoffDateNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.SuggestedCuttoffDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSuggestedCuttoffDateNull()
            Me(Me.tablePARTICIPANTSFORBATCH.SuggestedCuttoffDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCertTermReasonDescNull() As Boolean
            Return Me.IsNull(Me.tablePARTICIPANTSFORBATCH.CertTermReasonDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCertTermReasonDescNull()
            Me(Me.tablePARTICIPANTSFORBATCH.CertTermReasonDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Sub CopyFrom(ByVal R2 As PARTICIPANTSFORBATCHRow)
            Me.STATEWICID = R2.STATEWICID
            Me.HOUSEHOLDID = R2.HOUSEHOLDID
            If R2.IsLASTNAMENull Then
                Me.SetLASTNAMENull
            Else
                Me.LASTNAME = R2.LASTNAME
            End If
            If R2.IsFIRSTNAMENull Then
                Me.SetFIRSTNAMENull
            Else
                Me.FIRSTNAME = R2.FIRSTNAME
            End If
            If R2.IsMIDDLEINITIALNull Then
                Me.SetMIDDLEINITIALNull
            Else
                Me.MIDDLEINITIAL = R2.MIDDLEINITIAL
            End If
            If R2.IsCITYNull Then
                Me.SetCITYNull
            Else
                Me.CITY = R2.CITY
            End If
            If R2.IsCLINICNull Then
                Me.SetCLINICNull
            Else
                Me.CLINIC = R2.CLINIC
            End If
            If R2.IsDOBNull Then
                Me.SetDOBNull
            Else
                Me.DOB = R2.DOB
            End If
            If R2.IsLASTLDTUNull Then
                Me.SetLASTLDTUNull
            Else
                Me.LASTLDTU = R2.LASTLDTU
            End If
            If R2.IsCATEGORYNull Then
                Me.SetCATEGORYNull
            Else
                Me.CATEGORY = R2.CATEGORY
            End If
            If R2.IsCERTENDDATENull Then
                Me.SetCERTENDDATENull
            Else
                Me.CERTENDDATE = R2.CERTENDDATE
            End If
            If R2.IsMIDCERTDUEDATENull Then
                Me.SetMIDCERTDUEDATENull
            Else
                Me.MIDCERTDUEDATE = R2.MIDCERTDUEDATE
            End If
            If R2.IsIssuanceFrequencyNull Then
                Me.SetIssuanceFrequencyNull
            Else
                Me.IssuanceFrequency = R2.IssuanceFrequency
            End If
            If R2.IsLASTNUTEDUNull Then
                Me.SetLASTNUTEDUNull
            Else
                Me.LASTNUTEDU = R2.LASTNUTEDU
            End If
            If R2.IsLASTANTHROPNull Then
                Me.SetLASTANTHROPNull
            Else
                Me.LASTANTHROP = R2.LASTANTHROP
            End If
            If R2.IsLASTBLOODWORKNull Then
                Me.SetLASTBLOODWORKNull
            Else
                Me.LASTBLOODWORK = R2.LASTBLOODWORK
            End If
            If R2.IsREADYNull Then
                Me.SetREADYNull
            Else
                Me.READY = R2.READY
            End If
            If R2.IsISSUESNull Then
                Me.SetISSUESNull
            Else
                Me.ISSUES = R2.ISSUES
            End If
            If R2.IsCERTSTARTDATENull Then
                Me.SetCERTSTARTDATENull
            Else
                Me.CERTSTARTDATE = R2.CERTSTARTDATE
            End If
            If R2.IsCLINICIDNull Then
                Me.SetCLINICIDNull
            Else
                Me.CLINICID = R2.CLINICID
            End If
            If R2.IsAGENCYIDNull Then
                Me.SetAGENCYIDNull
            Else
                Me.AGENCYID = R2.AGENCYID
            End If
            If R2.IsCERTTERMREASONNull Then
                Me.SetCERTTERMREASONNull
            Else
                Me.CERTTERMREASON = R2.CERTTERMREASON
            End If
            If R2.IsISTERMEDNull Then
                Me.SetISTERMEDNull
            Else
                Me.ISTERMED = R2.ISTERMED
            End If
            If R2.IsISSUES2Null Then
                Me.SetISSUES2Null
            Else
                Me.ISSUES2 = R2.ISSUES2
            End If
            If R2.IsISBATCHNull Then
                Me.SetISBATCHNull
            Else
                Me.ISBATCH = R2.ISBATCH
            End If
            If R2.IsCERTIFICATIONIDNull Then
                Me.SetCERTIFICATIONIDNull
            Else
                Me.CERTIFICATIONID = R2.CERTIFICATIONID
            End If
            If R2.IsPFDTU1Null Then
                Me.SetPFDTU1Null
            Else
                Me.PFDTU1 = R2.PFDTU1
            End If
            If R2.IsFDTU1Null Then
                Me.SetFDTU1Null
            Else
                Me.FDTU1 = R2.FDTU1
            End If
            If R2.IsLDTU1Null Then
                Me.SetLDTU1Null
            Else
                Me.LDTU1 = R2.LDTU1
            End If
            If R2.IsFDTU2Null Then
                Me.SetFDTU2Null
            Else
                Me.FDTU2 = R2.FDTU2
            End If
            If R2.IsLDTU2Null Then
                Me.SetLDTU2Null
            Else
                Me.LDTU2 = R2.LDTU2
            End If
            If R2.IsFDTU3Null Then
                Me.SetFDTU3Null
            Else
                Me.FDTU3 = R2.FDTU3
            End If
            If R2.IsLDTU3Null Then
                Me.SetLDTU3Null
            Else
                Me.LDTU3 = R2.LDTU3
            End If
            If R2.IsFDTU4Null Then
                Me.SetFDTU4Null
            Else
                Me.FDTU4 = R2.FDTU4
            End If
            If R2.IsLDTU4Null Then
                Me.SetLDTU4Null
            Else
                Me.LDTU4 = R2.LDTU4
            End If
            If R2.IsSuggestedCuttoffDateNull Then
                Me.SetSuggestedCuttoffDateNull
            Else
                Me.SuggestedCuttoffDate = R2.SuggestedCuttoffDate
            End If
            If R2.IsCertTermReasonDescNull Then
                Me.SetCertTermReasonDescNull
            Else
                Me.CertTermReasonDesc = R2.CertTermReasonDesc
            End If
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PARTICIPANTSFORBATCHRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PARTICIPANTSFORBATCHRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As PARTICIPANTSFORBATCHRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As PARTICIPANTSFORBATCHRow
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
