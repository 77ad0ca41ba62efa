'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsuspGetDuplicateParticipantData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsuspGetDuplicateParticipantData
    Inherits Global.System.Data.DataSet
    
    Private tableuspGetDuplicateParticipantData As uspGetDuplicateParticipantDataDataTable
    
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
            If (Not (ds.Tables("uspGetDuplicateParticipantData")) Is Nothing) Then
                MyBase.Tables.Add(New uspGetDuplicateParticipantDataDataTable(ds.Tables("uspGetDuplicateParticipantData")))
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
    Public ReadOnly Property uspGetDuplicateParticipantData() As uspGetDuplicateParticipantDataDataTable
        Get
            Return Me.tableuspGetDuplicateParticipantData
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
        Dim cln As dsuspGetDuplicateParticipantData = CType(MyBase.Clone,dsuspGetDuplicateParticipantData)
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
            If (Not (ds.Tables("uspGetDuplicateParticipantData")) Is Nothing) Then
                MyBase.Tables.Add(New uspGetDuplicateParticipantDataDataTable(ds.Tables("uspGetDuplicateParticipantData")))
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
        Me.tableuspGetDuplicateParticipantData = CType(MyBase.Tables("uspGetDuplicateParticipantData"),uspGetDuplicateParticipantDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableuspGetDuplicateParticipantData) Is Nothing) Then
                Me.tableuspGetDuplicateParticipantData.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsuspGetDuplicateParticipantData"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableuspGetDuplicateParticipantData = New uspGetDuplicateParticipantDataDataTable()
        MyBase.Tables.Add(Me.tableuspGetDuplicateParticipantData)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeuspGetDuplicateParticipantData() As Boolean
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
        Dim ds As dsuspGetDuplicateParticipantData = New dsuspGetDuplicateParticipantData()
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
    
    Public Delegate Sub uspGetDuplicateParticipantDataRowChangeEventHandler(ByVal sender As Object, ByVal e As uspGetDuplicateParticipantDataRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class uspGetDuplicateParticipantDataDataTable
        Inherits Global.System.Data.TypedTableBase(Of uspGetDuplicateParticipantDataRow)
        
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
        
        Private columnMOTHERFIRSTNAME As Global.System.Data.DataColumn
        
        Private columnMOTHERMIDDLEINITIAL As Global.System.Data.DataColumn
        
        Private columnMOTHERLASTNAME As Global.System.Data.DataColumn
        
        Private columnCERTEFFECTIVEDATE As Global.System.Data.DataColumn
        
        Private columnLastUseDate As Global.System.Data.DataColumn
        
        Private columnAGENCYID As Global.System.Data.DataColumn
        
        Private columnSERVICESITEID As Global.System.Data.DataColumn
        
        Private columnHOUSEHOLDID As Global.System.Data.DataColumn
        
        Private columnGENDER As Global.System.Data.DataColumn
        
        Private columnModifyDtt As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "uspGetDuplicateParticipantData"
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
        Public ReadOnly Property MOTHERFIRSTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMOTHERFIRSTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MOTHERMIDDLEINITIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMOTHERMIDDLEINITIAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MOTHERLASTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMOTHERLASTNAME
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
        Public ReadOnly Property AGENCYIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGENCYID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERVICESITEIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERVICESITEID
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
        Public ReadOnly Property ModifyDttColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyDtt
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As uspGetDuplicateParticipantDataRow
            Get
                Return CType(Me.Rows(index),uspGetDuplicateParticipantDataRow)
            End Get
        End Property
        
        Public Event uspGetDuplicateParticipantDataRowChanging As uspGetDuplicateParticipantDataRowChangeEventHandler
        
        Public Event uspGetDuplicateParticipantDataRowChanged As uspGetDuplicateParticipantDataRowChangeEventHandler
        
        Public Event uspGetDuplicateParticipantDataRowDeleting As uspGetDuplicateParticipantDataRowChangeEventHandler
        
        Public Event uspGetDuplicateParticipantDataRowDeleted As uspGetDuplicateParticipantDataRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdduspGetDuplicateParticipantDataRow(ByVal row As uspGetDuplicateParticipantDataRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdduspGetDuplicateParticipantDataRow( _
                    ByVal STATEWICID As String,  _
                    ByVal DATEOFBIRTH As Date,  _
                    ByVal FIRSTNAME As String,  _
                    ByVal MIDDLEINITIAL As String,  _
                    ByVal LASTNAME As String,  _
                    ByVal Address As String,  _
                    ByVal Name As String,  _
                    ByVal STATECD As String,  _
                    ByVal ZIPCODE As String,  _
                    ByVal TELEPHONE1 As String,  _
                    ByVal TELEPHONE2 As String,  _
                    ByVal SSN As String,  _
                    ByVal RACEDESCRIPTION As String,  _
                    ByVal ETHNICITYDESCRIPTION As String,  _
                    ByVal MOTHERFIRSTNAME As String,  _
                    ByVal MOTHERMIDDLEINITIAL As String,  _
                    ByVal MOTHERLASTNAME As String,  _
                    ByVal CERTEFFECTIVEDATE As Date,  _
                    ByVal LastUseDate As Date,  _
                    ByVal AGENCYID As String,  _
                    ByVal SERVICESITEID As String,  _
                    ByVal HOUSEHOLDID As String,  _
                    ByVal GENDER As String,  _
                    ByVal ModifyDtt As Date) As uspGetDuplicateParticipantDataRow
            Dim rowuspGetDuplicateParticipantDataRow As uspGetDuplicateParticipantDataRow = CType(Me.NewRow,uspGetDuplicateParticipantDataRow)
            Dim columnValuesArray() As Object = New Object() {STATEWICID, DATEOFBIRTH, FIRSTNAME, MIDDLEINITIAL, LASTNAME, Address, Name, STATECD, ZIPCODE, TELEPHONE1, TELEPHONE2, SSN, RACEDESCRIPTION, ETHNICITYDESCRIPTION, MOTHERFIRSTNAME, MOTHERMIDDLEINITIAL, MOTHERLASTNAME, CERTEFFECTIVEDATE, LastUseDate, AGENCYID, SERVICESITEID, HOUSEHOLDID, GENDER, ModifyDtt}
            rowuspGetDuplicateParticipantDataRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowuspGetDuplicateParticipantDataRow)
            Return rowuspGetDuplicateParticipantDataRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As uspGetDuplicateParticipantDataDataTable = CType(MyBase.Clone,uspGetDuplicateParticipantDataDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New uspGetDuplicateParticipantDataDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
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
            Me.columnMOTHERFIRSTNAME = MyBase.Columns("MOTHERFIRSTNAME")
            Me.columnMOTHERMIDDLEINITIAL = MyBase.Columns("MOTHERMIDDLEINITIAL")
            Me.columnMOTHERLASTNAME = MyBase.Columns("MOTHERLASTNAME")
            Me.columnCERTEFFECTIVEDATE = MyBase.Columns("CERTEFFECTIVEDATE")
            Me.columnLastUseDate = MyBase.Columns("LastUseDate")
            Me.columnAGENCYID = MyBase.Columns("AGENCYID")
            Me.columnSERVICESITEID = MyBase.Columns("SERVICESITEID")
            Me.columnHOUSEHOLDID = MyBase.Columns("HOUSEHOLDID")
            Me.columnGENDER = MyBase.Columns("GENDER")
            Me.columnModifyDtt = MyBase.Columns("ModifyDtt")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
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
            Me.columnMOTHERFIRSTNAME = New Global.System.Data.DataColumn("MOTHERFIRSTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMOTHERFIRSTNAME)
            Me.columnMOTHERMIDDLEINITIAL = New Global.System.Data.DataColumn("MOTHERMIDDLEINITIAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMOTHERMIDDLEINITIAL)
            Me.columnMOTHERLASTNAME = New Global.System.Data.DataColumn("MOTHERLASTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMOTHERLASTNAME)
            Me.columnCERTEFFECTIVEDATE = New Global.System.Data.DataColumn("CERTEFFECTIVEDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCERTEFFECTIVEDATE)
            Me.columnLastUseDate = New Global.System.Data.DataColumn("LastUseDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastUseDate)
            Me.columnAGENCYID = New Global.System.Data.DataColumn("AGENCYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGENCYID)
            Me.columnSERVICESITEID = New Global.System.Data.DataColumn("SERVICESITEID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERVICESITEID)
            Me.columnHOUSEHOLDID = New Global.System.Data.DataColumn("HOUSEHOLDID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOUSEHOLDID)
            Me.columnGENDER = New Global.System.Data.DataColumn("GENDER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGENDER)
            Me.columnModifyDtt = New Global.System.Data.DataColumn("ModifyDtt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyDtt)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewuspGetDuplicateParticipantDataRow() As uspGetDuplicateParticipantDataRow
            Return CType(Me.NewRow,uspGetDuplicateParticipantDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New uspGetDuplicateParticipantDataRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(uspGetDuplicateParticipantDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.uspGetDuplicateParticipantDataRowChangedEvent) Is Nothing) Then
                RaiseEvent uspGetDuplicateParticipantDataRowChanged(Me, New uspGetDuplicateParticipantDataRowChangeEvent(CType(e.Row,uspGetDuplicateParticipantDataRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.uspGetDuplicateParticipantDataRowChangingEvent) Is Nothing) Then
                RaiseEvent uspGetDuplicateParticipantDataRowChanging(Me, New uspGetDuplicateParticipantDataRowChangeEvent(CType(e.Row,uspGetDuplicateParticipantDataRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.uspGetDuplicateParticipantDataRowDeletedEvent) Is Nothing) Then
                RaiseEvent uspGetDuplicateParticipantDataRowDeleted(Me, New uspGetDuplicateParticipantDataRowChangeEvent(CType(e.Row,uspGetDuplicateParticipantDataRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.uspGetDuplicateParticipantDataRowDeletingEvent) Is Nothing) Then
                RaiseEvent uspGetDuplicateParticipantDataRowDeleting(Me, New uspGetDuplicateParticipantDataRowChangeEvent(CType(e.Row,uspGetDuplicateParticipantDataRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveuspGetDuplicateParticipantDataRow(ByVal row As uspGetDuplicateParticipantDataRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsuspGetDuplicateParticipantData = New dsuspGetDuplicateParticipantData()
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
            attribute2.FixedValue = "uspGetDuplicateParticipantDataDataTable"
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
    Public Class uspGetDuplicateParticipantDataRow
        Inherits Global.System.Data.DataRow
        
        Private tableuspGetDuplicateParticipantData As uspGetDuplicateParticipantDataDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableuspGetDuplicateParticipantData = CType(Me.Table,uspGetDuplicateParticipantDataDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATEWICID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.STATEWICIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STATEWICID' in table 'uspGetDuplicateParticipantData' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.STATEWICIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DATEOFBIRTH() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.DATEOFBIRTHColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATEOFBIRTH' in table 'uspGetDuplicateParticipantData' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.DATEOFBIRTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FIRSTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.FIRSTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIRSTNAME' in table 'uspGetDuplicateParticipantData' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.FIRSTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MIDDLEINITIAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.MIDDLEINITIALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MIDDLEINITIAL' in table 'uspGetDuplicateParticipantData' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.MIDDLEINITIALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LASTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.LASTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LASTNAME' in table 'uspGetDuplicateParticipantData' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.LASTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address' in table 'uspGetDuplicateParticipantData' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'uspGetDuplicateParticipantData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATECD() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.STATECDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STATECD' in table 'uspGetDuplicateParticipantData' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.STATECDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZIPCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.ZIPCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZIPCODE' in table 'uspGetDuplicateParticipantData' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.ZIPCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TELEPHONE1() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.TELEPHONE1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TELEPHONE1' in table 'uspGetDuplicateParticipantData' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.TELEPHONE1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TELEPHONE2() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.TELEPHONE2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TELEPHONE2' in table 'uspGetDuplicateParticipantData' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.TELEPHONE2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SSN() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.SSNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SSN' in table 'uspGetDuplicateParticipantData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.SSNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RACEDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.RACEDESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RACEDESCRIPTION' in table 'uspGetDuplicateParticipantData' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.RACEDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ETHNICITYDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.ETHNICITYDESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ETHNICITYDESCRIPTION' in table 'uspGetDuplicateParticipantD"& _ 
                            "ata' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.ETHNICITYDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MOTHERFIRSTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.MOTHERFIRSTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MOTHERFIRSTNAME' in table 'uspGetDuplicateParticipantData' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.MOTHERFIRSTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MOTHERMIDDLEINITIAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.MOTHERMIDDLEINITIALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MOTHERMIDDLEINITIAL' in table 'uspGetDuplicateParticipantDa"& _ 
                            "ta' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.MOTHERMIDDLEINITIALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MOTHERLASTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.MOTHERLASTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MOTHERLASTNAME' in table 'uspGetDuplicateParticipantData' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.MOTHERLASTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CERTEFFECTIVEDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.CERTEFFECTIVEDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CERTEFFECTIVEDATE' in table 'uspGetDuplicateParticipantData"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.CERTEFFECTIVEDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastUseDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.LastUseDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastUseDate' in table 'uspGetDuplicateParticipantData' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.LastUseDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGENCYID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.AGENCYIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGENCYID' in table 'uspGetDuplicateParticipantData' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.AGENCYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERVICESITEID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.SERVICESITEIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SERVICESITEID' in table 'uspGetDuplicateParticipantData' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.SERVICESITEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HOUSEHOLDID() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.HOUSEHOLDIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HOUSEHOLDID' in table 'uspGetDuplicateParticipantData' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.HOUSEHOLDIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GENDER() As String
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.GENDERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GENDER' in table 'uspGetDuplicateParticipantData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.GENDERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyDtt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableuspGetDuplicateParticipantData.ModifyDttColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyDtt' in table 'uspGetDuplicateParticipantData' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableuspGetDuplicateParticipantData.ModifyDttColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTATEWICIDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.STATEWICIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTATEWICIDNull()
            Me(Me.tableuspGetDuplicateParticipantData.STATEWICIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDATEOFBIRTHNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.DATEOFBIRTHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDATEOFBIRTHNull()
            Me(Me.tableuspGetDuplicateParticipantData.DATEOFBIRTHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFIRSTNAMENull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.FIRSTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFIRSTNAMENull()
            Me(Me.tableuspGetDuplicateParticipantData.FIRSTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMIDDLEINITIALNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.MIDDLEINITIALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMIDDLEINITIALNull()
            Me(Me.tableuspGetDuplicateParticipantData.MIDDLEINITIALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLASTNAMENull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.LASTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLASTNAMENull()
            Me(Me.tableuspGetDuplicateParticipantData.LASTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.AddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressNull()
            Me(Me.tableuspGetDuplicateParticipantData.AddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tableuspGetDuplicateParticipantData.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTATECDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.STATECDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTATECDNull()
            Me(Me.tableuspGetDuplicateParticipantData.STATECDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZIPCODENull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.ZIPCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZIPCODENull()
            Me(Me.tableuspGetDuplicateParticipantData.ZIPCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTELEPHONE1Null() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.TELEPHONE1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTELEPHONE1Null()
            Me(Me.tableuspGetDuplicateParticipantData.TELEPHONE1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTELEPHONE2Null() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.TELEPHONE2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTELEPHONE2Null()
            Me(Me.tableuspGetDuplicateParticipantData.TELEPHONE2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSSNNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.SSNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSSNNull()
            Me(Me.tableuspGetDuplicateParticipantData.SSNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRACEDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.RACEDESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRACEDESCRIPTIONNull()
            Me(Me.tableuspGetDuplicateParticipantData.RACEDESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsETHNICITYDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.ETHNICITYDESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetETHNICITYDESCRIPTIONNull()
            Me(Me.tableuspGetDuplicateParticipantData.ETHNICITYDESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMOTHERFIRSTNAMENull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.MOTHERFIRSTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMOTHERFIRSTNAMENull()
            Me(Me.tableuspGetDuplicateParticipantData.MOTHERFIRSTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMOTHERMIDDLEINITIALNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.MOTHERMIDDLEINITIALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMOTHERMIDDLEINITIALNull()
            Me(Me.tableuspGetDuplicateParticipantData.MOTHERMIDDLEINITIALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMOTHERLASTNAMENull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.MOTHERLASTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMOTHERLASTNAMENull()
            Me(Me.tableuspGetDuplicateParticipantData.MOTHERLASTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCERTEFFECTIVEDATENull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.CERTEFFECTIVEDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCERTEFFECTIVEDATENull()
            Me(Me.tableuspGetDuplicateParticipantData.CERTEFFECTIVEDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastUseDateNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.LastUseDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastUseDateNull()
            Me(Me.tableuspGetDuplicateParticipantData.LastUseDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGENCYIDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.AGENCYIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGENCYIDNull()
            Me(Me.tableuspGetDuplicateParticipantData.AGENCYIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERVICESITEIDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.SERVICESITEIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERVICESITEIDNull()
            Me(Me.tableuspGetDuplicateParticipantData.SERVICESITEIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHOUSEHOLDIDNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.HOUSEHOLDIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHOUSEHOLDIDNull()
            Me(Me.tableuspGetDuplicateParticipantData.HOUSEHOLDIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGENDERNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.GENDERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGENDERNull()
            Me(Me.tableuspGetDuplicateParticipantData.GENDERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyDttNull() As Boolean
            Return Me.IsNull(Me.tableuspGetDuplicateParticipantData.ModifyDttColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyDttNull()
            Me(Me.tableuspGetDuplicateParticipantData.ModifyDttColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class uspGetDuplicateParticipantDataRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As uspGetDuplicateParticipantDataRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As uspGetDuplicateParticipantDataRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As uspGetDuplicateParticipantDataRow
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
