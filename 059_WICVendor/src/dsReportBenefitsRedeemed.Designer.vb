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
 Global.System.Xml.Serialization.XmlRootAttribute("dsReportBenefitsRedeemed"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsReportBenefitsRedeemed
    Inherits Global.System.Data.DataSet
    
    Private tableBenefitsRedeemed As BenefitsRedeemedDataTable
    
    Private tableBenefitsRedeemedSummaryColumns As BenefitsRedeemedSummaryColumnsDataTable
    
    Private tableBenefitsRedeemedSummaryData As BenefitsRedeemedSummaryDataDataTable
    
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
            If (Not (ds.Tables("BenefitsRedeemed")) Is Nothing) Then
                MyBase.Tables.Add(New BenefitsRedeemedDataTable(ds.Tables("BenefitsRedeemed")))
            End If
            If (Not (ds.Tables("BenefitsRedeemedSummaryColumns")) Is Nothing) Then
                MyBase.Tables.Add(New BenefitsRedeemedSummaryColumnsDataTable(ds.Tables("BenefitsRedeemedSummaryColumns")))
            End If
            If (Not (ds.Tables("BenefitsRedeemedSummaryData")) Is Nothing) Then
                MyBase.Tables.Add(New BenefitsRedeemedSummaryDataDataTable(ds.Tables("BenefitsRedeemedSummaryData")))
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
    Public ReadOnly Property BenefitsRedeemed() As BenefitsRedeemedDataTable
        Get
            Return Me.tableBenefitsRedeemed
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BenefitsRedeemedSummaryColumns() As BenefitsRedeemedSummaryColumnsDataTable
        Get
            Return Me.tableBenefitsRedeemedSummaryColumns
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BenefitsRedeemedSummaryData() As BenefitsRedeemedSummaryDataDataTable
        Get
            Return Me.tableBenefitsRedeemedSummaryData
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
        Dim cln As dsReportBenefitsRedeemed = CType(MyBase.Clone,dsReportBenefitsRedeemed)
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
            If (Not (ds.Tables("BenefitsRedeemed")) Is Nothing) Then
                MyBase.Tables.Add(New BenefitsRedeemedDataTable(ds.Tables("BenefitsRedeemed")))
            End If
            If (Not (ds.Tables("BenefitsRedeemedSummaryColumns")) Is Nothing) Then
                MyBase.Tables.Add(New BenefitsRedeemedSummaryColumnsDataTable(ds.Tables("BenefitsRedeemedSummaryColumns")))
            End If
            If (Not (ds.Tables("BenefitsRedeemedSummaryData")) Is Nothing) Then
                MyBase.Tables.Add(New BenefitsRedeemedSummaryDataDataTable(ds.Tables("BenefitsRedeemedSummaryData")))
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
        Me.tableBenefitsRedeemed = CType(MyBase.Tables("BenefitsRedeemed"),BenefitsRedeemedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBenefitsRedeemed) Is Nothing) Then
                Me.tableBenefitsRedeemed.InitVars
            End If
        End If
        Me.tableBenefitsRedeemedSummaryColumns = CType(MyBase.Tables("BenefitsRedeemedSummaryColumns"),BenefitsRedeemedSummaryColumnsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBenefitsRedeemedSummaryColumns) Is Nothing) Then
                Me.tableBenefitsRedeemedSummaryColumns.InitVars
            End If
        End If
        Me.tableBenefitsRedeemedSummaryData = CType(MyBase.Tables("BenefitsRedeemedSummaryData"),BenefitsRedeemedSummaryDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBenefitsRedeemedSummaryData) Is Nothing) Then
                Me.tableBenefitsRedeemedSummaryData.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsReportBenefitsRedeemed"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsReportBenefitsRedeemed.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBenefitsRedeemed = New BenefitsRedeemedDataTable
        MyBase.Tables.Add(Me.tableBenefitsRedeemed)
        Me.tableBenefitsRedeemedSummaryColumns = New BenefitsRedeemedSummaryColumnsDataTable
        MyBase.Tables.Add(Me.tableBenefitsRedeemedSummaryColumns)
        Me.tableBenefitsRedeemedSummaryData = New BenefitsRedeemedSummaryDataDataTable
        MyBase.Tables.Add(Me.tableBenefitsRedeemedSummaryData)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBenefitsRedeemed() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBenefitsRedeemedSummaryColumns() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBenefitsRedeemedSummaryData() As Boolean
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
        Dim ds As dsReportBenefitsRedeemed = New dsReportBenefitsRedeemed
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
    
    Public Delegate Sub BenefitsRedeemedRowChangeEventHandler(ByVal sender As Object, ByVal e As BenefitsRedeemedRowChangeEvent)
    
    Public Delegate Sub BenefitsRedeemedSummaryColumnsRowChangeEventHandler(ByVal sender As Object, ByVal e As BenefitsRedeemedSummaryColumnsRowChangeEvent)
    
    Public Delegate Sub BenefitsRedeemedSummaryDataRowChangeEventHandler(ByVal sender As Object, ByVal e As BenefitsRedeemedSummaryDataRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class BenefitsRedeemedDataTable
        Inherits Global.System.Data.TypedTableBase(Of BenefitsRedeemedRow)
        
        Private columnVENDORID As Global.System.Data.DataColumn
        
        Private columnTRADENAME As Global.System.Data.DataColumn
        
        Private columnSTAMPNUMBER As Global.System.Data.DataColumn
        
        Private columnFOODINSTRUMENTID As Global.System.Data.DataColumn
        
        Private columnSERIALNO As Global.System.Data.DataColumn
        
        Private columnSTATEWICID As Global.System.Data.DataColumn
        
        Private columnHOUSEHOLDID As Global.System.Data.DataColumn
        
        Private columnISSUEDDATE As Global.System.Data.DataColumn
        
        Private columnPAIDDATE As Global.System.Data.DataColumn
        
        Private columnFIRSTUSEDATE As Global.System.Data.DataColumn
        
        Private columnPAIDAMT As Global.System.Data.DataColumn
        
        Private columnOBLIGATIONAMT As Global.System.Data.DataColumn
        
        Private columnAGENCYID As Global.System.Data.DataColumn
        
        Private columnSERVICESITEID As Global.System.Data.DataColumn
        
        Private columnITEMID As Global.System.Data.DataColumn
        
        Private columnITEMQUANTITY As Global.System.Data.DataColumn
        
        Private columnITEMDESCRIPTION As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BenefitsRedeemed"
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
        Public ReadOnly Property VENDORIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDORID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TRADENAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTRADENAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STAMPNUMBERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAMPNUMBER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODINSTRUMENTIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODINSTRUMENTID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERIALNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERIALNO
            End Get
        End Property
        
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
        Public ReadOnly Property ISSUEDDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnISSUEDDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PAIDDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAIDDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FIRSTUSEDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIRSTUSEDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PAIDAMTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAIDAMT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OBLIGATIONAMTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBLIGATIONAMT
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
        Public ReadOnly Property ITEMIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEMID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEMQUANTITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEMQUANTITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEMDESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEMDESCRIPTION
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BenefitsRedeemedRow
            Get
                Return CType(Me.Rows(index),BenefitsRedeemedRow)
            End Get
        End Property
        
        Public Event BenefitsRedeemedRowChanging As BenefitsRedeemedRowChangeEventHandler
        
        Public Event BenefitsRedeemedRowChanged As BenefitsRedeemedRowChangeEventHandler
        
        Public Event BenefitsRedeemedRowDeleting As BenefitsRedeemedRowChangeEventHandler
        
        Public Event BenefitsRedeemedRowDeleted As BenefitsRedeemedRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBenefitsRedeemedRow(ByVal row As BenefitsRedeemedRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBenefitsRedeemedRow(ByVal VENDORID As String, ByVal TRADENAME As String, ByVal STAMPNUMBER As String, ByVal FOODINSTRUMENTID As Long, ByVal SERIALNO As String, ByVal STATEWICID As String, ByVal HOUSEHOLDID As String, ByVal ISSUEDDATE As Date, ByVal PAIDDATE As Date, ByVal FIRSTUSEDATE As Date, ByVal PAIDAMT As Double, ByVal OBLIGATIONAMT As Double, ByVal AGENCYID As String, ByVal SERVICESITEID As String, ByVal ITEMID As Long, ByVal ITEMQUANTITY As Double, ByVal ITEMDESCRIPTION As String) As BenefitsRedeemedRow
            Dim rowBenefitsRedeemedRow As BenefitsRedeemedRow = CType(Me.NewRow,BenefitsRedeemedRow)
            Dim columnValuesArray() As Object = New Object() {VENDORID, TRADENAME, STAMPNUMBER, FOODINSTRUMENTID, SERIALNO, STATEWICID, HOUSEHOLDID, ISSUEDDATE, PAIDDATE, FIRSTUSEDATE, PAIDAMT, OBLIGATIONAMT, AGENCYID, SERVICESITEID, ITEMID, ITEMQUANTITY, ITEMDESCRIPTION}
            rowBenefitsRedeemedRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBenefitsRedeemedRow)
            Return rowBenefitsRedeemedRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BenefitsRedeemedDataTable = CType(MyBase.Clone,BenefitsRedeemedDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BenefitsRedeemedDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnVENDORID = MyBase.Columns("VENDORID")
            Me.columnTRADENAME = MyBase.Columns("TRADENAME")
            Me.columnSTAMPNUMBER = MyBase.Columns("STAMPNUMBER")
            Me.columnFOODINSTRUMENTID = MyBase.Columns("FOODINSTRUMENTID")
            Me.columnSERIALNO = MyBase.Columns("SERIALNO")
            Me.columnSTATEWICID = MyBase.Columns("STATEWICID")
            Me.columnHOUSEHOLDID = MyBase.Columns("HOUSEHOLDID")
            Me.columnISSUEDDATE = MyBase.Columns("ISSUEDDATE")
            Me.columnPAIDDATE = MyBase.Columns("PAIDDATE")
            Me.columnFIRSTUSEDATE = MyBase.Columns("FIRSTUSEDATE")
            Me.columnPAIDAMT = MyBase.Columns("PAIDAMT")
            Me.columnOBLIGATIONAMT = MyBase.Columns("OBLIGATIONAMT")
            Me.columnAGENCYID = MyBase.Columns("AGENCYID")
            Me.columnSERVICESITEID = MyBase.Columns("SERVICESITEID")
            Me.columnITEMID = MyBase.Columns("ITEMID")
            Me.columnITEMQUANTITY = MyBase.Columns("ITEMQUANTITY")
            Me.columnITEMDESCRIPTION = MyBase.Columns("ITEMDESCRIPTION")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnVENDORID = New Global.System.Data.DataColumn("VENDORID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDORID)
            Me.columnTRADENAME = New Global.System.Data.DataColumn("TRADENAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTRADENAME)
            Me.columnSTAMPNUMBER = New Global.System.Data.DataColumn("STAMPNUMBER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAMPNUMBER)
            Me.columnFOODINSTRUMENTID = New Global.System.Data.DataColumn("FOODINSTRUMENTID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODINSTRUMENTID)
            Me.columnSERIALNO = New Global.System.Data.DataColumn("SERIALNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERIALNO)
            Me.columnSTATEWICID = New Global.System.Data.DataColumn("STATEWICID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATEWICID)
            Me.columnHOUSEHOLDID = New Global.System.Data.DataColumn("HOUSEHOLDID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOUSEHOLDID)
            Me.columnISSUEDDATE = New Global.System.Data.DataColumn("ISSUEDDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISSUEDDATE)
            Me.columnPAIDDATE = New Global.System.Data.DataColumn("PAIDDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAIDDATE)
            Me.columnFIRSTUSEDATE = New Global.System.Data.DataColumn("FIRSTUSEDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFIRSTUSEDATE)
            Me.columnPAIDAMT = New Global.System.Data.DataColumn("PAIDAMT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAIDAMT)
            Me.columnOBLIGATIONAMT = New Global.System.Data.DataColumn("OBLIGATIONAMT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBLIGATIONAMT)
            Me.columnAGENCYID = New Global.System.Data.DataColumn("AGENCYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGENCYID)
            Me.columnSERVICESITEID = New Global.System.Data.DataColumn("SERVICESITEID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERVICESITEID)
            Me.columnITEMID = New Global.System.Data.DataColumn("ITEMID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEMID)
            Me.columnITEMQUANTITY = New Global.System.Data.DataColumn("ITEMQUANTITY", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEMQUANTITY)
            Me.columnITEMDESCRIPTION = New Global.System.Data.DataColumn("ITEMDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEMDESCRIPTION)
            Me.columnVENDORID.MaxLength = 6
            Me.columnTRADENAME.MaxLength = 50
            Me.columnSTAMPNUMBER.MaxLength = 7
            Me.columnSERIALNO.MaxLength = 8
            Me.columnSTATEWICID.MaxLength = 8
            Me.columnHOUSEHOLDID.MaxLength = 8
            Me.columnOBLIGATIONAMT.Caption = "PAIDAMT"
            Me.columnAGENCYID.MaxLength = 3
            Me.columnSERVICESITEID.Caption = "AGENCYID"
            Me.columnSERVICESITEID.MaxLength = 3
            Me.columnITEMDESCRIPTION.MaxLength = 60
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBenefitsRedeemedRow() As BenefitsRedeemedRow
            Return CType(Me.NewRow,BenefitsRedeemedRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BenefitsRedeemedRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BenefitsRedeemedRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BenefitsRedeemedRowChanged(Me, New BenefitsRedeemedRowChangeEvent(CType(e.Row,BenefitsRedeemedRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BenefitsRedeemedRowChanging(Me, New BenefitsRedeemedRowChangeEvent(CType(e.Row,BenefitsRedeemedRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BenefitsRedeemedRowDeleted(Me, New BenefitsRedeemedRowChangeEvent(CType(e.Row,BenefitsRedeemedRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BenefitsRedeemedRowDeleting(Me, New BenefitsRedeemedRowChangeEvent(CType(e.Row,BenefitsRedeemedRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBenefitsRedeemedRow(ByVal row As BenefitsRedeemedRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsReportBenefitsRedeemed = New dsReportBenefitsRedeemed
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
            attribute2.FixedValue = "BenefitsRedeemedDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class BenefitsRedeemedSummaryColumnsDataTable
        Inherits Global.System.Data.TypedTableBase(Of BenefitsRedeemedSummaryColumnsRow)
        
        Private columnITEMID As Global.System.Data.DataColumn
        
        Private columnITEMDESCRIPTION As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BenefitsRedeemedSummaryColumns"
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
        Public ReadOnly Property ITEMIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEMID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEMDESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEMDESCRIPTION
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BenefitsRedeemedSummaryColumnsRow
            Get
                Return CType(Me.Rows(index),BenefitsRedeemedSummaryColumnsRow)
            End Get
        End Property
        
        Public Event BenefitsRedeemedSummaryColumnsRowChanging As BenefitsRedeemedSummaryColumnsRowChangeEventHandler
        
        Public Event BenefitsRedeemedSummaryColumnsRowChanged As BenefitsRedeemedSummaryColumnsRowChangeEventHandler
        
        Public Event BenefitsRedeemedSummaryColumnsRowDeleting As BenefitsRedeemedSummaryColumnsRowChangeEventHandler
        
        Public Event BenefitsRedeemedSummaryColumnsRowDeleted As BenefitsRedeemedSummaryColumnsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBenefitsRedeemedSummaryColumnsRow(ByVal row As BenefitsRedeemedSummaryColumnsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBenefitsRedeemedSummaryColumnsRow(ByVal ITEMID As Long, ByVal ITEMDESCRIPTION As String) As BenefitsRedeemedSummaryColumnsRow
            Dim rowBenefitsRedeemedSummaryColumnsRow As BenefitsRedeemedSummaryColumnsRow = CType(Me.NewRow,BenefitsRedeemedSummaryColumnsRow)
            Dim columnValuesArray() As Object = New Object() {ITEMID, ITEMDESCRIPTION}
            rowBenefitsRedeemedSummaryColumnsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBenefitsRedeemedSummaryColumnsRow)
            Return rowBenefitsRedeemedSummaryColumnsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BenefitsRedeemedSummaryColumnsDataTable = CType(MyBase.Clone,BenefitsRedeemedSummaryColumnsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BenefitsRedeemedSummaryColumnsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnITEMID = MyBase.Columns("ITEMID")
            Me.columnITEMDESCRIPTION = MyBase.Columns("ITEMDESCRIPTION")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnITEMID = New Global.System.Data.DataColumn("ITEMID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEMID)
            Me.columnITEMDESCRIPTION = New Global.System.Data.DataColumn("ITEMDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEMDESCRIPTION)
            Me.columnITEMDESCRIPTION.MaxLength = 60
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBenefitsRedeemedSummaryColumnsRow() As BenefitsRedeemedSummaryColumnsRow
            Return CType(Me.NewRow,BenefitsRedeemedSummaryColumnsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BenefitsRedeemedSummaryColumnsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BenefitsRedeemedSummaryColumnsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BenefitsRedeemedSummaryColumnsRowChanged(Me, New BenefitsRedeemedSummaryColumnsRowChangeEvent(CType(e.Row,BenefitsRedeemedSummaryColumnsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BenefitsRedeemedSummaryColumnsRowChanging(Me, New BenefitsRedeemedSummaryColumnsRowChangeEvent(CType(e.Row,BenefitsRedeemedSummaryColumnsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BenefitsRedeemedSummaryColumnsRowDeleted(Me, New BenefitsRedeemedSummaryColumnsRowChangeEvent(CType(e.Row,BenefitsRedeemedSummaryColumnsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BenefitsRedeemedSummaryColumnsRowDeleting(Me, New BenefitsRedeemedSummaryColumnsRowChangeEvent(CType(e.Row,BenefitsRedeemedSummaryColumnsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBenefitsRedeemedSummaryColumnsRow(ByVal row As BenefitsRedeemedSummaryColumnsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsReportBenefitsRedeemed = New dsReportBenefitsRedeemed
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
            attribute2.FixedValue = "BenefitsRedeemedSummaryColumnsDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class BenefitsRedeemedSummaryDataDataTable
        Inherits Global.System.Data.TypedTableBase(Of BenefitsRedeemedSummaryDataRow)
        
        Private columnFOODINSTRUMENTID As Global.System.Data.DataColumn
        
        Private columnVENDORID As Global.System.Data.DataColumn
        
        Private columnSTAMPNUMBER As Global.System.Data.DataColumn
        
        Private columnITEMID As Global.System.Data.DataColumn
        
        Private columnITEMQUANTITY As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BenefitsRedeemedSummaryData"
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
        Public ReadOnly Property FOODINSTRUMENTIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODINSTRUMENTID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VENDORIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDORID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STAMPNUMBERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAMPNUMBER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEMIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEMID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ITEMQUANTITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEMQUANTITY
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BenefitsRedeemedSummaryDataRow
            Get
                Return CType(Me.Rows(index),BenefitsRedeemedSummaryDataRow)
            End Get
        End Property
        
        Public Event BenefitsRedeemedSummaryDataRowChanging As BenefitsRedeemedSummaryDataRowChangeEventHandler
        
        Public Event BenefitsRedeemedSummaryDataRowChanged As BenefitsRedeemedSummaryDataRowChangeEventHandler
        
        Public Event BenefitsRedeemedSummaryDataRowDeleting As BenefitsRedeemedSummaryDataRowChangeEventHandler
        
        Public Event BenefitsRedeemedSummaryDataRowDeleted As BenefitsRedeemedSummaryDataRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBenefitsRedeemedSummaryDataRow(ByVal row As BenefitsRedeemedSummaryDataRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBenefitsRedeemedSummaryDataRow(ByVal FOODINSTRUMENTID As Long, ByVal VENDORID As String, ByVal STAMPNUMBER As String, ByVal ITEMID As Long, ByVal ITEMQUANTITY As Double) As BenefitsRedeemedSummaryDataRow
            Dim rowBenefitsRedeemedSummaryDataRow As BenefitsRedeemedSummaryDataRow = CType(Me.NewRow,BenefitsRedeemedSummaryDataRow)
            Dim columnValuesArray() As Object = New Object() {FOODINSTRUMENTID, VENDORID, STAMPNUMBER, ITEMID, ITEMQUANTITY}
            rowBenefitsRedeemedSummaryDataRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBenefitsRedeemedSummaryDataRow)
            Return rowBenefitsRedeemedSummaryDataRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BenefitsRedeemedSummaryDataDataTable = CType(MyBase.Clone,BenefitsRedeemedSummaryDataDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BenefitsRedeemedSummaryDataDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnFOODINSTRUMENTID = MyBase.Columns("FOODINSTRUMENTID")
            Me.columnVENDORID = MyBase.Columns("VENDORID")
            Me.columnSTAMPNUMBER = MyBase.Columns("STAMPNUMBER")
            Me.columnITEMID = MyBase.Columns("ITEMID")
            Me.columnITEMQUANTITY = MyBase.Columns("ITEMQUANTITY")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnFOODINSTRUMENTID = New Global.System.Data.DataColumn("FOODINSTRUMENTID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODINSTRUMENTID)
            Me.columnVENDORID = New Global.System.Data.DataColumn("VENDORID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDORID)
            Me.columnSTAMPNUMBER = New Global.System.Data.DataColumn("STAMPNUMBER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAMPNUMBER)
            Me.columnITEMID = New Global.System.Data.DataColumn("ITEMID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEMID)
            Me.columnITEMQUANTITY = New Global.System.Data.DataColumn("ITEMQUANTITY", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEMQUANTITY)
            Me.columnVENDORID.MaxLength = 6
            Me.columnSTAMPNUMBER.MaxLength = 7
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBenefitsRedeemedSummaryDataRow() As BenefitsRedeemedSummaryDataRow
            Return CType(Me.NewRow,BenefitsRedeemedSummaryDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BenefitsRedeemedSummaryDataRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BenefitsRedeemedSummaryDataRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BenefitsRedeemedSummaryDataRowChanged(Me, New BenefitsRedeemedSummaryDataRowChangeEvent(CType(e.Row,BenefitsRedeemedSummaryDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BenefitsRedeemedSummaryDataRowChanging(Me, New BenefitsRedeemedSummaryDataRowChangeEvent(CType(e.Row,BenefitsRedeemedSummaryDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BenefitsRedeemedSummaryDataRowDeleted(Me, New BenefitsRedeemedSummaryDataRowChangeEvent(CType(e.Row,BenefitsRedeemedSummaryDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BenefitsRedeemedSummaryDataRowDeleting(Me, New BenefitsRedeemedSummaryDataRowChangeEvent(CType(e.Row,BenefitsRedeemedSummaryDataRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBenefitsRedeemedSummaryDataRow(ByVal row As BenefitsRedeemedSummaryDataRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsReportBenefitsRedeemed = New dsReportBenefitsRedeemed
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
            attribute2.FixedValue = "BenefitsRedeemedSummaryDataDataTable"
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
    Public Class BenefitsRedeemedRow
        Inherits Global.System.Data.DataRow
        
        Private tableBenefitsRedeemed As BenefitsRedeemedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBenefitsRedeemed = CType(Me.Table,BenefitsRedeemedDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VENDORID() As String
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.VENDORIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VENDORID' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.VENDORIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TRADENAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.TRADENAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TRADENAME' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.TRADENAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STAMPNUMBER() As String
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.STAMPNUMBERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAMPNUMBER' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.STAMPNUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODINSTRUMENTID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.FOODINSTRUMENTIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOODINSTRUMENTID' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.FOODINSTRUMENTIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERIALNO() As String
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.SERIALNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SERIALNO' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.SERIALNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATEWICID() As String
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.STATEWICIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STATEWICID' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.STATEWICIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HOUSEHOLDID() As String
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.HOUSEHOLDIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HOUSEHOLDID' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.HOUSEHOLDIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISSUEDDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.ISSUEDDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISSUEDDATE' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.ISSUEDDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PAIDDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.PAIDDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAIDDATE' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.PAIDDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FIRSTUSEDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.FIRSTUSEDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FIRSTUSEDATE' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.FIRSTUSEDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PAIDAMT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.PAIDAMTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAIDAMT' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.PAIDAMTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OBLIGATIONAMT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.OBLIGATIONAMTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OBLIGATIONAMT' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.OBLIGATIONAMTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGENCYID() As String
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.AGENCYIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGENCYID' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.AGENCYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERVICESITEID() As String
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.SERVICESITEIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SERVICESITEID' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.SERVICESITEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEMID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.ITEMIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEMID' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.ITEMIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEMQUANTITY() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.ITEMQUANTITYColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEMQUANTITY' in table 'BenefitsRedeemed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.ITEMQUANTITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEMDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemed.ITEMDESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEMDESCRIPTION' in table 'BenefitsRedeemed' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemed.ITEMDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVENDORIDNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.VENDORIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVENDORIDNull()
            Me(Me.tableBenefitsRedeemed.VENDORIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTRADENAMENull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.TRADENAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTRADENAMENull()
            Me(Me.tableBenefitsRedeemed.TRADENAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTAMPNUMBERNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.STAMPNUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTAMPNUMBERNull()
            Me(Me.tableBenefitsRedeemed.STAMPNUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOODINSTRUMENTIDNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.FOODINSTRUMENTIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOODINSTRUMENTIDNull()
            Me(Me.tableBenefitsRedeemed.FOODINSTRUMENTIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERIALNONull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.SERIALNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERIALNONull()
            Me(Me.tableBenefitsRedeemed.SERIALNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTATEWICIDNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.STATEWICIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTATEWICIDNull()
            Me(Me.tableBenefitsRedeemed.STATEWICIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHOUSEHOLDIDNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.HOUSEHOLDIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHOUSEHOLDIDNull()
            Me(Me.tableBenefitsRedeemed.HOUSEHOLDIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsISSUEDDATENull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.ISSUEDDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetISSUEDDATENull()
            Me(Me.tableBenefitsRedeemed.ISSUEDDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPAIDDATENull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.PAIDDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPAIDDATENull()
            Me(Me.tableBenefitsRedeemed.PAIDDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFIRSTUSEDATENull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.FIRSTUSEDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFIRSTUSEDATENull()
            Me(Me.tableBenefitsRedeemed.FIRSTUSEDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPAIDAMTNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.PAIDAMTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPAIDAMTNull()
            Me(Me.tableBenefitsRedeemed.PAIDAMTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOBLIGATIONAMTNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.OBLIGATIONAMTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOBLIGATIONAMTNull()
            Me(Me.tableBenefitsRedeemed.OBLIGATIONAMTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGENCYIDNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.AGENCYIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGENCYIDNull()
            Me(Me.tableBenefitsRedeemed.AGENCYIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERVICESITEIDNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.SERVICESITEIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERVICESITEIDNull()
            Me(Me.tableBenefitsRedeemed.SERVICESITEIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEMIDNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.ITEMIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEMIDNull()
            Me(Me.tableBenefitsRedeemed.ITEMIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEMQUANTITYNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.ITEMQUANTITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEMQUANTITYNull()
            Me(Me.tableBenefitsRedeemed.ITEMQUANTITYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEMDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemed.ITEMDESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEMDESCRIPTIONNull()
            Me(Me.tableBenefitsRedeemed.ITEMDESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BenefitsRedeemedSummaryColumnsRow
        Inherits Global.System.Data.DataRow
        
        Private tableBenefitsRedeemedSummaryColumns As BenefitsRedeemedSummaryColumnsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBenefitsRedeemedSummaryColumns = CType(Me.Table,BenefitsRedeemedSummaryColumnsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEMID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemedSummaryColumns.ITEMIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEMID' in table 'BenefitsRedeemedSummaryColumns' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemedSummaryColumns.ITEMIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEMDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemedSummaryColumns.ITEMDESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEMDESCRIPTION' in table 'BenefitsRedeemedSummaryColumn"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemedSummaryColumns.ITEMDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEMIDNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemedSummaryColumns.ITEMIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEMIDNull()
            Me(Me.tableBenefitsRedeemedSummaryColumns.ITEMIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEMDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemedSummaryColumns.ITEMDESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEMDESCRIPTIONNull()
            Me(Me.tableBenefitsRedeemedSummaryColumns.ITEMDESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BenefitsRedeemedSummaryDataRow
        Inherits Global.System.Data.DataRow
        
        Private tableBenefitsRedeemedSummaryData As BenefitsRedeemedSummaryDataDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBenefitsRedeemedSummaryData = CType(Me.Table,BenefitsRedeemedSummaryDataDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODINSTRUMENTID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemedSummaryData.FOODINSTRUMENTIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOODINSTRUMENTID' in table 'BenefitsRedeemedSummaryData"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemedSummaryData.FOODINSTRUMENTIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VENDORID() As String
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemedSummaryData.VENDORIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VENDORID' in table 'BenefitsRedeemedSummaryData' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemedSummaryData.VENDORIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STAMPNUMBER() As String
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemedSummaryData.STAMPNUMBERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAMPNUMBER' in table 'BenefitsRedeemedSummaryData' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemedSummaryData.STAMPNUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEMID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemedSummaryData.ITEMIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEMID' in table 'BenefitsRedeemedSummaryData' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemedSummaryData.ITEMIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ITEMQUANTITY() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBenefitsRedeemedSummaryData.ITEMQUANTITYColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ITEMQUANTITY' in table 'BenefitsRedeemedSummaryData' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBenefitsRedeemedSummaryData.ITEMQUANTITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOODINSTRUMENTIDNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemedSummaryData.FOODINSTRUMENTIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOODINSTRUMENTIDNull()
            Me(Me.tableBenefitsRedeemedSummaryData.FOODINSTRUMENTIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVENDORIDNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemedSummaryData.VENDORIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVENDORIDNull()
            Me(Me.tableBenefitsRedeemedSummaryData.VENDORIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTAMPNUMBERNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemedSummaryData.STAMPNUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTAMPNUMBERNull()
            Me(Me.tableBenefitsRedeemedSummaryData.STAMPNUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEMIDNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemedSummaryData.ITEMIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEMIDNull()
            Me(Me.tableBenefitsRedeemedSummaryData.ITEMIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsITEMQUANTITYNull() As Boolean
            Return Me.IsNull(Me.tableBenefitsRedeemedSummaryData.ITEMQUANTITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetITEMQUANTITYNull()
            Me(Me.tableBenefitsRedeemedSummaryData.ITEMQUANTITYColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BenefitsRedeemedRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As BenefitsRedeemedRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BenefitsRedeemedRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BenefitsRedeemedRow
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
    Public Class BenefitsRedeemedSummaryColumnsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As BenefitsRedeemedSummaryColumnsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BenefitsRedeemedSummaryColumnsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BenefitsRedeemedSummaryColumnsRow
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
    Public Class BenefitsRedeemedSummaryDataRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As BenefitsRedeemedSummaryDataRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BenefitsRedeemedSummaryDataRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BenefitsRedeemedSummaryDataRow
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
