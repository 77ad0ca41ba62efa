Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsuspGetPotentialDupliateParticipants"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsuspGetPotentialDupliateParticipants
    Inherits Global.System.Data.DataSet
    
    Private tableuspGetPotentialDupliateParticipants As uspGetPotentialDupliateParticipantsDataTable
    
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
            If (Not (ds.Tables("uspGetPotentialDupliateParticipants")) Is Nothing) Then
                MyBase.Tables.Add(New uspGetPotentialDupliateParticipantsDataTable(ds.Tables("uspGetPotentialDupliateParticipants")))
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
    Public ReadOnly Property uspGetPotentialDupliateParticipants() As uspGetPotentialDupliateParticipantsDataTable
        Get
            Return Me.tableuspGetPotentialDupliateParticipants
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
        Dim cln As dsuspGetPotentialDupliateParticipants = CType(MyBase.Clone,dsuspGetPotentialDupliateParticipants)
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
            If (Not (ds.Tables("uspGetPotentialDupliateParticipants")) Is Nothing) Then
                MyBase.Tables.Add(New uspGetPotentialDupliateParticipantsDataTable(ds.Tables("uspGetPotentialDupliateParticipants")))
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
        Me.tableuspGetPotentialDupliateParticipants = CType(MyBase.Tables("uspGetPotentialDupliateParticipants"),uspGetPotentialDupliateParticipantsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableuspGetPotentialDupliateParticipants) Is Nothing) Then
                Me.tableuspGetPotentialDupliateParticipants.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsuspGetPotentialDupliateParticipants"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableuspGetPotentialDupliateParticipants = New uspGetPotentialDupliateParticipantsDataTable()
        MyBase.Tables.Add(Me.tableuspGetPotentialDupliateParticipants)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuspGetPotentialDupliateParticipants() As Boolean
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
        Dim ds As dsuspGetPotentialDupliateParticipants = New dsuspGetPotentialDupliateParticipants()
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
    
    Public Delegate Sub uspGetPotentialDupliateParticipantsRowChangeEventHandler(ByVal sender As Object, ByVal e As uspGetPotentialDupliateParticipantsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class uspGetPotentialDupliateParticipantsDataTable
        Inherits Global.System.Data.TypedTableBase(Of uspGetPotentialDupliateParticipantsRow)
        
        Private columnDuplicateParticipantID As Global.System.Data.DataColumn
        
        Private columnStateWICID1 As Global.System.Data.DataColumn
        
        Private columnStateWICID2 As Global.System.Data.DataColumn
        
        Private columnPercentMatch As Global.System.Data.DataColumn
        
        Private columnIsDuplicate As Global.System.Data.DataColumn
        
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnCREATEDTTM As Global.System.Data.DataColumn
        
        Private columnMODIFYUSERID As Global.System.Data.DataColumn
        
        Private columnMODIFYDTTM As Global.System.Data.DataColumn
        
        Private columnDisplayName1 As Global.System.Data.DataColumn
        
        Private columnDisplayName2 As Global.System.Data.DataColumn
        
        Private columnSTATEWICID As Global.System.Data.DataColumn
        
        Private columnDATEOFBIRTH As Global.System.Data.DataColumn
        
        Private columnFIRSTNAME As Global.System.Data.DataColumn
        
        Private columnMIDDLEINITIAL As Global.System.Data.DataColumn
        
        Private columnLASTNAME As Global.System.Data.DataColumn
        
        Private columnAddress As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnSTATECD As Global.System.Data.DataColumn
        
        Private columnZIPCODE As Global.System.Data.DataColumn
        
        Private columnTELEPHONE1 As Global.System.Data.DataColumn
        
        Private columnTELEPHONE2 As Global.System.Data.DataColumn
        
        Private columnSSN As Global.System.Data.DataColumn
        
        Private columnRACEDESCRIPTION As Global.System.Data.DataColumn
        
        Private columnETHNICITYDESCRIPTION As Global.System.Data.DataColumn
        
        Private columnMFIRSTNAME As Global.System.Data.DataColumn
        
        Private columnMMIDDLEINITIAL As Global.System.Data.DataColumn
        
        Private columnMLASTNAME As Global.System.Data.DataColumn
        
        Private columnCERTEFFECTIVEDATE As Global.System.Data.DataColumn
        
        Private columnLastUseDate As Global.System.Data.DataColumn
        
        Private columnAGENCY As Global.System.Data.DataColumn
        
        Private columnSERVICESITE As Global.System.Data.DataColumn
        
        Private columnHOUSEHOLDID As Global.System.Data.DataColumn
        
        Private columnGENDER As Global.System.Data.DataColumn
        
        Private columnCAgencyID As Global.System.Data.DataColumn
        
        Private columnCServiceSiteID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "uspGetPotentialDupliateParticipants"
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
        Public ReadOnly Property DuplicateParticipantIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDuplicateParticipantID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWICID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWICID1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWICID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWICID2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PercentMatchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPercentMatch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsDuplicateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsDuplicate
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
        Public ReadOnly Property DisplayName1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisplayName1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DisplayName2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisplayName2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STATEWICIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATEWICID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DATEOFBIRTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATEOFBIRTH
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
        Public ReadOnly Property LASTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLASTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STATECDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATECD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZIPCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZIPCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TELEPHONE1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTELEPHONE1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TELEPHONE2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTELEPHONE2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RACEDESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRACEDESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ETHNICITYDESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnETHNICITYDESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MFIRSTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFIRSTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MMIDDLEINITIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMMIDDLEINITIAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MLASTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMLASTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CERTEFFECTIVEDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCERTEFFECTIVEDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastUseDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastUseDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGENCYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGENCY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERVICESITEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERVICESITE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HOUSEHOLDIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHOUSEHOLDID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GENDERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGENDER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CAgencyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAgencyID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CServiceSiteIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCServiceSiteID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As uspGetPotentialDupliateParticipantsRow
            Get
                Return CType(Me.Rows(index),uspGetPotentialDupliateParticipantsRow)
            End Get
        End Property
        
        Public Event uspGetPotentialDupliateParticipantsRowChanging As uspGetPotentialDupliateParticipantsRowChangeEventHandler
        
        Public Event uspGetPotentialDupliateParticipantsRowChanged As uspGetPotentialDupliateParticipantsRowChangeEventHandler
        
        Public Event uspGetPotentialDupliateParticipantsRowDeleting As uspGetPotentialDupliateParticipantsRowChangeEventHandler
        
        Public Event uspGetPotentialDupliateParticipantsRowDeleted As uspGetPotentialDupliateParticipantsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdduspGetPotentialDupliateParticipantsRow(ByVal row As uspGetPotentialDupliateParticipantsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdduspGetPotentialDupliateParticipantsRow(ByVal DuplicateParticipantID As String, ByVal StateWICID1 As String, ByVal StateWICID2 As String, ByVal PercentMatch As Integer, ByVal IsDuplicate As String, ByVal CREATEUSERID As String, ByVal CREATEDTTM As Date, ByVal MODIFYUSERID As String, ByVal MODIFYDTTM As Date, ByVal DisplayName1 As String, ByVal DisplayName2 As String, ByVal STATEWICID As String, ByVal DATEOFBIRTH As Date, ByVal FIRSTNAME As String, ByVal MIDDLEINITIAL As String, ByVal LASTNAME As String, ByVal Address As String, ByVal Name As String, ByVal STATECD As String, ByVal ZIPCODE As String, ByVal TELEPHONE1 As String, ByVal TELEPHONE2 As String, ByVal SSN As String, ByVal RACEDESCRIPTION As String, ByVal ETHNICITYDESCRIPTION As String, ByVal MFIRSTNAME As String, ByVal MMIDDLEINITIAL As String, ByVal MLASTNAME As String, ByVal CERTEFFECTIVEDATE As Date, ByVal LastUseDate As Date, ByVal AGENCY As String, ByVal SERVICESITE As String, ByVal HOUSEHOLDID As String, ByVal GENDER As String, ByVal CAgencyID As String, ByVal CServiceSiteID As String) As uspGetPotentialDupliateParticipantsRow
            Dim rowuspGetPotentialDupliateParticipantsRow As uspGetPotentialDupliateParticipantsRow = CType(Me.NewRow,uspGetPotentialDupliateParticipantsRow)
            Dim columnValuesArray() As Object = New Object() {DuplicateParticipantID, StateWICID1, StateWICID2, PercentMatch, IsDuplicate, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, DisplayName1, DisplayName2, STATEWICID, DATEOFBIRTH, FIRSTNAME, MIDDLEINITIAL, LASTNAME, Address, Name, STATECD, ZIPCODE, TELEPHONE1, TELEPHONE2, SSN, RACEDESCRIPTION, ETHNICITYDESCRIPTION, MFIRSTNAME, MMIDDLEINITIAL, MLASTNAME, CERTEFFECTIVEDATE, LastUseDate, AGENCY, SERVICESITE, HOUSEHOLDID, GENDER, CAgencyID, CServiceSiteID}
            rowuspGetPotentialDupliateParticipantsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowuspGetPotentialDupliateParticipantsRow)
            Return rowuspGetPotentialDupliateParticipantsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As uspGetPotentialDupliateParticipantsDataTable = CType(MyBase.Clone,uspGetPotentialDupliateParticipantsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New uspGetPotentialDupliateParticipantsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDuplicateParticipantID = MyBase.Columns("DuplicateParticipantID")
            Me.columnStateWICID1 = MyBase.Columns("StateWICID1")
            Me.columnStateWICID2 = MyBase.Columns("StateWICID2")
            Me.columnPercentMatch = MyBase.Columns("PercentMatch")
            Me.columnIsDuplicate = MyBase.Columns("IsDuplicate")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
            Me.columnDisplayName1 = MyBase.Columns("DisplayName1")
            Me.columnDisplayName2 = MyBase.Columns("DisplayName2")
            Me.columnSTATEWICID = MyBase.Columns("STATEWICID")
            Me.columnDATEOFBIRTH = MyBase.Columns("DATEOFBIRTH")
            Me.columnFIRSTNAME = MyBase.Columns("FIRSTNAME")
            Me.columnMIDDLEINITIAL = MyBase.Columns("MIDDLEINITIAL")
            Me.columnLASTNAME = MyBase.Columns("LASTNAME")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnName = MyBase.Columns("Name")
            Me.columnSTATECD = MyBase.Columns("STATECD")
            Me.columnZIPCODE = MyBase.Columns("ZIPCODE")
            Me.columnTELEPHONE1 = MyBase.Columns("TELEPHONE1")
            Me.columnTELEPHONE2 = MyBase.Columns("TELEPHONE2")
            Me.columnSSN = MyBase.Columns("SSN")
            Me.columnRACEDESCRIPTION = MyBase.Columns("RACEDESCRIPTION")
            Me.columnETHNICITYDESCRIPTION = MyBase.Columns("ETHNICITYDESCRIPTION")
            Me.columnMFIRSTNAME = MyBase.Columns("MFIRSTNAME")
            Me.columnMMIDDLEINITIAL = MyBase.Columns("MMIDDLEINITIAL")
            Me.columnMLASTNAME = MyBase.Columns("MLASTNAME")
            Me.columnCERTEFFECTIVEDATE = MyBase.Columns("CERTEFFECTIVEDATE")
            Me.columnLastUseDate = MyBase.Columns("LastUseDate")
            Me.columnAGENCY = MyBase.Columns("AGENCY")
            Me.columnSERVICESITE = MyBase.Columns("SERVICESITE")
            Me.columnHOUSEHOLDID = MyBase.Columns("HOUSEHOLDID")
            Me.columnGENDER = MyBase.Columns("GENDER")
            Me.columnCAgencyID = MyBase.Columns("CAgencyID")
            Me.columnCServiceSiteID = MyBase.Columns("CServiceSiteID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDuplicateParticipantID = New Global.System.Data.DataColumn("DuplicateParticipantID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuplicateParticipantID)
            Me.columnStateWICID1 = New Global.System.Data.DataColumn("StateWICID1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWICID1)
            Me.columnStateWICID2 = New Global.System.Data.DataColumn("StateWICID2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWICID2)
            Me.columnPercentMatch = New Global.System.Data.DataColumn("PercentMatch", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPercentMatch)
            Me.columnIsDuplicate = New Global.System.Data.DataColumn("IsDuplicate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsDuplicate)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.columnDisplayName1 = New Global.System.Data.DataColumn("DisplayName1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisplayName1)
            Me.columnDisplayName2 = New Global.System.Data.DataColumn("DisplayName2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisplayName2)
            Me.columnSTATEWICID = New Global.System.Data.DataColumn("STATEWICID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATEWICID)
            Me.columnDATEOFBIRTH = New Global.System.Data.DataColumn("DATEOFBIRTH", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATEOFBIRTH)
            Me.columnFIRSTNAME = New Global.System.Data.DataColumn("FIRSTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIRSTNAME)
            Me.columnMIDDLEINITIAL = New Global.System.Data.DataColumn("MIDDLEINITIAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIDDLEINITIAL)
            Me.columnLASTNAME = New Global.System.Data.DataColumn("LASTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLASTNAME)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnSTATECD = New Global.System.Data.DataColumn("STATECD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATECD)
            Me.columnZIPCODE = New Global.System.Data.DataColumn("ZIPCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZIPCODE)
            Me.columnTELEPHONE1 = New Global.System.Data.DataColumn("TELEPHONE1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTELEPHONE1)
            Me.columnTELEPHONE2 = New Global.System.Data.DataColumn("TELEPHONE2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTELEPHONE2)
            Me.columnSSN = New Global.System.Data.DataColumn("SSN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSSN)
            Me.columnRACEDESCRIPTION = New Global.System.Data.DataColumn("RACEDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRACEDESCRIPTION)
            Me.columnETHNICITYDESCRIPTION = New Global.System.Data.DataColumn("ETHNICITYDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnETHNICITYDESCRIPTION)
            Me.columnMFIRSTNAME = New Global.System.Data.DataColumn("MFIRSTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMFIRSTNAME)
            Me.columnMMIDDLEINITIAL = New Global.System.Data.DataColumn("MMIDDLEINITIAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMMIDDLEINITIAL)
            Me.columnMLASTNAME = New Global.System.Data.DataColumn("MLASTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMLASTNAME)
            Me.columnCERTEFFECTIVEDATE = New Global.System.Data.DataColumn("CERTEFFECTIVEDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCERTEFFECTIVEDATE)
            Me.columnLastUseDate = New Global.System.Data.DataColumn("LastUseDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastUseDate)
            Me.columnAGENCY = New Global.System.Data.DataColumn("AGENCY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGENCY)
            Me.columnSERVICESITE = New Global.System.Data.DataColumn("SERVICESITE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERVICESITE)
            Me.columnHOUSEHOLDID = New Global.System.Data.DataColumn("HOUSEHOLDID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOUSEHOLDID)
            Me.columnGENDER = New Global.System.Data.DataColumn("GENDER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENDER)
            Me.columnCAgencyID = New Global.System.Data.DataColumn("CAgencyID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAgencyID)
            Me.columnCServiceSiteID = New Global.System.Data.DataColumn("CServiceSiteID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCServiceSiteID)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewuspGetPotentialDupliateParticipantsRow() As uspGetPotentialDupliateParticipantsRow
            Return CType(Me.NewRow,uspGetPotentialDupliateParticipantsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uspGetPotentialDupliateParticipantsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uspGetPotentialDupliateParticipantsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.uspGetPotentialDupliateParticipantsRowChangedEvent) Is Nothing) Then
                RaiseEvent uspGetPotentialDupliateParticipantsRowChanged(Me, New uspGetPotentialDupliateParticipantsRowChangeEvent(CType(e.Row,uspGetPotentialDupliateParticipantsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.uspGetPotentialDupliateParticipantsRowChangingEvent) Is Nothing) Then
                RaiseEvent uspGetPotentialDupliateParticipantsRowChanging(Me, New uspGetPotentialDupliateParticipantsRowChangeEvent(CType(e.Row,uspGetPotentialDupliateParticipantsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.uspGetPotentialDupliateParticipantsRowDeletedEvent) Is Nothing) Then
                RaiseEvent uspGetPotentialDupliateParticipantsRowDeleted(Me, New uspGetPotentialDupliateParticipantsRowChangeEvent(CType(e.Row,uspGetPotentialDupliateParticipantsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.uspGetPotentialDupliateParticipantsRowDeletingEvent) Is Nothing) Then
                RaiseEvent uspGetPotentialDupliateParticipantsRowDeleting(Me, New uspGetPotentialDupliateParticipantsRowChangeEvent(CType(e.Row,uspGetPotentialDupliateParticipantsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveuspGetPotentialDupliateParticipantsRow(ByVal row As uspGetPotentialDupliateParticipantsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsuspGetPotentialDupliateParticipants = New dsuspGetPotentialDupliateParticipants()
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
            attribute2.FixedValue = "uspGetPotentialDupliateParticipantsDataTable"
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
    Partial Public Class uspGetPotentialDupliateParticipantsRow
        Inherits Global.System.Data.DataRow
        
        Private tableuspGetPotentialDupliateParticipants As uspGetPotentialDupliateParticipantsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuspGetPotentialDupliateParticipants = CType(Me.Table,uspGetPotentialDupliateParticipantsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DuplicateParticipantID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.DuplicateParticipantIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DuplicateParticipantID' in table 'uspGetPotentialDupliateParticipants' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.DuplicateParticipantIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWICID1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.StateWICID1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWICID1' in table 'uspGetPotentialDupliateParticipants' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.StateWICID1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWICID2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.StateWICID2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWICID2' in table 'uspGetPotentialDupliateParticipants' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.StateWICID2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PercentMatch() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.PercentMatchColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PercentMatch' in table 'uspGetPotentialDupliateParticipants' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.PercentMatchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsDuplicate() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.IsDuplicateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsDuplicate' in table 'uspGetPotentialDupliateParticipants' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.IsDuplicateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'uspGetPotentialDupliateParticipants' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.CREATEDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'uspGetPotentialDupliateParticipants' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.CREATEDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.MODIFYUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'uspGetPotentialDupliateParticipants' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.MODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.MODIFYDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'uspGetPotentialDupliateParticipants' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DisplayName1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.DisplayName1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DisplayName1' in table 'uspGetPotentialDupliateParticipants' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.DisplayName1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DisplayName2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.DisplayName2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DisplayName2' in table 'uspGetPotentialDupliateParticipants' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.DisplayName2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATEWICID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.STATEWICIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STATEWICID' in table 'uspGetPotentialDupliateParticipants' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.STATEWICIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DATEOFBIRTH() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.DATEOFBIRTHColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATEOFBIRTH' in table 'uspGetPotentialDupliateParticipants' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.DATEOFBIRTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FIRSTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.FIRSTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIRSTNAME' in table 'uspGetPotentialDupliateParticipants' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.FIRSTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MIDDLEINITIAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.MIDDLEINITIALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MIDDLEINITIAL' in table 'uspGetPotentialDupliateParticipants' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.MIDDLEINITIALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LASTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.LASTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LASTNAME' in table 'uspGetPotentialDupliateParticipants' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.LASTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address' in table 'uspGetPotentialDupliateParticipants' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'uspGetPotentialDupliateParticipants' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATECD() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.STATECDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STATECD' in table 'uspGetPotentialDupliateParticipants' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.STATECDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZIPCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.ZIPCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZIPCODE' in table 'uspGetPotentialDupliateParticipants' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.ZIPCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TELEPHONE1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.TELEPHONE1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TELEPHONE1' in table 'uspGetPotentialDupliateParticipants' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.TELEPHONE1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TELEPHONE2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.TELEPHONE2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TELEPHONE2' in table 'uspGetPotentialDupliateParticipants' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.TELEPHONE2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SSN() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.SSNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SSN' in table 'uspGetPotentialDupliateParticipants' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.SSNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RACEDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.RACEDESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RACEDESCRIPTION' in table 'uspGetPotentialDupliateParticipants' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.RACEDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ETHNICITYDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.ETHNICITYDESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ETHNICITYDESCRIPTION' in table 'uspGetPotentialDupliateParticipants'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.ETHNICITYDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MFIRSTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.MFIRSTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MFIRSTNAME' in table 'uspGetPotentialDupliateParticipants' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.MFIRSTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MMIDDLEINITIAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.MMIDDLEINITIALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MMIDDLEINITIAL' in table 'uspGetPotentialDupliateParticipants' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.MMIDDLEINITIALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MLASTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.MLASTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MLASTNAME' in table 'uspGetPotentialDupliateParticipants' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.MLASTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CERTEFFECTIVEDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.CERTEFFECTIVEDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CERTEFFECTIVEDATE' in table 'uspGetPotentialDupliateParticipants' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.CERTEFFECTIVEDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastUseDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.LastUseDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastUseDate' in table 'uspGetPotentialDupliateParticipants' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.LastUseDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGENCY() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.AGENCYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGENCY' in table 'uspGetPotentialDupliateParticipants' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.AGENCYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERVICESITE() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.SERVICESITEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SERVICESITE' in table 'uspGetPotentialDupliateParticipants' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.SERVICESITEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HOUSEHOLDID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.HOUSEHOLDIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HOUSEHOLDID' in table 'uspGetPotentialDupliateParticipants' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.HOUSEHOLDIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GENDER() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.GENDERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENDER' in table 'uspGetPotentialDupliateParticipants' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.GENDERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAgencyID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.CAgencyIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAgencyID' in table 'uspGetPotentialDupliateParticipants' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.CAgencyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CServiceSiteID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetPotentialDupliateParticipants.CServiceSiteIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CServiceSiteID' in table 'uspGetPotentialDupliateParticipants' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetPotentialDupliateParticipants.CServiceSiteIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDuplicateParticipantIDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.DuplicateParticipantIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDuplicateParticipantIDNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.DuplicateParticipantIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateWICID1Null() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.StateWICID1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateWICID1Null()
            Me(Me.tableuspGetPotentialDupliateParticipants.StateWICID1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateWICID2Null() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.StateWICID2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateWICID2Null()
            Me(Me.tableuspGetPotentialDupliateParticipants.StateWICID2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentMatchNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.PercentMatchColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentMatchNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.PercentMatchColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsDuplicateNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.IsDuplicateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsDuplicateNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.IsDuplicateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.CREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.CREATEDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.CREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.MODIFYUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.MODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.MODIFYDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.MODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDisplayName1Null() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.DisplayName1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDisplayName1Null()
            Me(Me.tableuspGetPotentialDupliateParticipants.DisplayName1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDisplayName2Null() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.DisplayName2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDisplayName2Null()
            Me(Me.tableuspGetPotentialDupliateParticipants.DisplayName2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTATEWICIDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.STATEWICIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTATEWICIDNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.STATEWICIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDATEOFBIRTHNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.DATEOFBIRTHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDATEOFBIRTHNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.DATEOFBIRTHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFIRSTNAMENull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.FIRSTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFIRSTNAMENull()
            Me(Me.tableuspGetPotentialDupliateParticipants.FIRSTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMIDDLEINITIALNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.MIDDLEINITIALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMIDDLEINITIALNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.MIDDLEINITIALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLASTNAMENull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.LASTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLASTNAMENull()
            Me(Me.tableuspGetPotentialDupliateParticipants.LASTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.AddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.AddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTATECDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.STATECDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTATECDNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.STATECDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZIPCODENull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.ZIPCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZIPCODENull()
            Me(Me.tableuspGetPotentialDupliateParticipants.ZIPCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTELEPHONE1Null() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.TELEPHONE1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTELEPHONE1Null()
            Me(Me.tableuspGetPotentialDupliateParticipants.TELEPHONE1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTELEPHONE2Null() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.TELEPHONE2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTELEPHONE2Null()
            Me(Me.tableuspGetPotentialDupliateParticipants.TELEPHONE2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSSNNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.SSNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSSNNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.SSNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRACEDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.RACEDESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRACEDESCRIPTIONNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.RACEDESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsETHNICITYDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.ETHNICITYDESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetETHNICITYDESCRIPTIONNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.ETHNICITYDESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMFIRSTNAMENull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.MFIRSTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMFIRSTNAMENull()
            Me(Me.tableuspGetPotentialDupliateParticipants.MFIRSTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMMIDDLEINITIALNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.MMIDDLEINITIALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMMIDDLEINITIALNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.MMIDDLEINITIALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMLASTNAMENull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.MLASTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMLASTNAMENull()
            Me(Me.tableuspGetPotentialDupliateParticipants.MLASTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCERTEFFECTIVEDATENull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.CERTEFFECTIVEDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCERTEFFECTIVEDATENull()
            Me(Me.tableuspGetPotentialDupliateParticipants.CERTEFFECTIVEDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastUseDateNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.LastUseDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastUseDateNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.LastUseDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGENCYNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.AGENCYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGENCYNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.AGENCYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERVICESITENull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.SERVICESITEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERVICESITENull()
            Me(Me.tableuspGetPotentialDupliateParticipants.SERVICESITEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHOUSEHOLDIDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.HOUSEHOLDIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHOUSEHOLDIDNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.HOUSEHOLDIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGENDERNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.GENDERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGENDERNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.GENDERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCAgencyIDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.CAgencyIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCAgencyIDNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.CAgencyIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCServiceSiteIDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetPotentialDupliateParticipants.CServiceSiteIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCServiceSiteIDNull()
            Me(Me.tableuspGetPotentialDupliateParticipants.CServiceSiteIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class uspGetPotentialDupliateParticipantsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As uspGetPotentialDupliateParticipantsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As uspGetPotentialDupliateParticipantsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As uspGetPotentialDupliateParticipantsRow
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
