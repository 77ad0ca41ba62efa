'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsVendorRdmpAnalysisByVendor"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsVendorRdmpAnalysisByVendor
    Inherits Global.System.Data.DataSet
    
    Private tableVoucherRdmpAnalysisByVendor As VoucherRdmpAnalysisByVendorDataTable
    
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
            If (Not (ds.Tables("VoucherRdmpAnalysisByVendor")) Is Nothing) Then
                MyBase.Tables.Add(New VoucherRdmpAnalysisByVendorDataTable(ds.Tables("VoucherRdmpAnalysisByVendor")))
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
    Public ReadOnly Property VoucherRdmpAnalysisByVendor() As VoucherRdmpAnalysisByVendorDataTable
        Get
            Return Me.tableVoucherRdmpAnalysisByVendor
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
        Dim cln As dsVendorRdmpAnalysisByVendor = CType(MyBase.Clone,dsVendorRdmpAnalysisByVendor)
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
            If (Not (ds.Tables("VoucherRdmpAnalysisByVendor")) Is Nothing) Then
                MyBase.Tables.Add(New VoucherRdmpAnalysisByVendorDataTable(ds.Tables("VoucherRdmpAnalysisByVendor")))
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
        Me.tableVoucherRdmpAnalysisByVendor = CType(MyBase.Tables("VoucherRdmpAnalysisByVendor"),VoucherRdmpAnalysisByVendorDataTable)
        If (initTable = true) Then
            If (Not (Me.tableVoucherRdmpAnalysisByVendor) Is Nothing) Then
                Me.tableVoucherRdmpAnalysisByVendor.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsVendorRdmpAnalysisByVendor"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsVendorRdmpAnalysisByVendor.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableVoucherRdmpAnalysisByVendor = New VoucherRdmpAnalysisByVendorDataTable
        MyBase.Tables.Add(Me.tableVoucherRdmpAnalysisByVendor)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeVoucherRdmpAnalysisByVendor() As Boolean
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
        Dim ds As dsVendorRdmpAnalysisByVendor = New dsVendorRdmpAnalysisByVendor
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
    
    Public Delegate Sub VoucherRdmpAnalysisByVendorRowChangeEventHandler(ByVal sender As Object, ByVal e As VoucherRdmpAnalysisByVendorRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class VoucherRdmpAnalysisByVendorDataTable
        Inherits Global.System.Data.TypedTableBase(Of VoucherRdmpAnalysisByVendorRow)
        
        Private columnTRADENAME As Global.System.Data.DataColumn
        
        Private columnVENDORID As Global.System.Data.DataColumn
        
        Private columnPHYSICALADDRESS1 As Global.System.Data.DataColumn
        
        Private columnPHYSICALADDRESS2 As Global.System.Data.DataColumn
        
        Private columnPHYSICALCITY As Global.System.Data.DataColumn
        
        Private columnPHYSICALZIPCODE As Global.System.Data.DataColumn
        
        Private columnCOUNTYCD As Global.System.Data.DataColumn
        
        Private columnCOUNTYNAME As Global.System.Data.DataColumn
        
        Private columnZEROCOUNT As Global.System.Data.DataColumn
        
        Private columnHUNDREDCOUNT As Global.System.Data.DataColumn
        
        Private columnHUNDREDFIFTEENCOUNT As Global.System.Data.DataColumn
        
        Private columnHUNDREDTWENTYCOUNT As Global.System.Data.DataColumn
        
        Private columnHUNDREDTHIRTYCOUNT As Global.System.Data.DataColumn
        
        Private columnHUNDREDFORTYCOUNT As Global.System.Data.DataColumn
        
        Private columnOVERHUNDREDFORTYCOUNT As Global.System.Data.DataColumn
        
        Private columnTOTALCHECKSCOUNT As Global.System.Data.DataColumn
        
        Private columnZeroValue As Global.System.Data.DataColumn
        
        Private columnHundredValue As Global.System.Data.DataColumn
        
        Private columnHundredFifteenValue As Global.System.Data.DataColumn
        
        Private columnHundredTwentyValue As Global.System.Data.DataColumn
        
        Private columnHundredThirtyValue As Global.System.Data.DataColumn
        
        Private columnHundredFortyValue As Global.System.Data.DataColumn
        
        Private columnOverHundredFortyValue As Global.System.Data.DataColumn
        
        Private columnTotalChecksValue As Global.System.Data.DataColumn
        
        Private columnZeroPercent As Global.System.Data.DataColumn
        
        Private columnHundredPercent As Global.System.Data.DataColumn
        
        Private columnHundredFifteenPercent As Global.System.Data.DataColumn
        
        Private columnHundredTwentyPercent As Global.System.Data.DataColumn
        
        Private columnHundredThirtyPercent As Global.System.Data.DataColumn
        
        Private columnHundredFortyPercent As Global.System.Data.DataColumn
        
        Private columnOverHundredFortyPercent As Global.System.Data.DataColumn
        
        Private columnTotalChecksPercent As Global.System.Data.DataColumn
        
        Private columnFlag As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "VoucherRdmpAnalysisByVendor"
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
        Public ReadOnly Property TRADENAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTRADENAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VENDORIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDORID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PHYSICALADDRESS1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPHYSICALADDRESS1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PHYSICALADDRESS2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPHYSICALADDRESS2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PHYSICALCITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPHYSICALCITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PHYSICALZIPCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPHYSICALZIPCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COUNTYCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOUNTYCD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COUNTYNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOUNTYNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZEROCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZEROCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HUNDREDCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHUNDREDCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HUNDREDFIFTEENCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHUNDREDFIFTEENCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HUNDREDTWENTYCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHUNDREDTWENTYCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HUNDREDTHIRTYCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHUNDREDTHIRTYCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HUNDREDFORTYCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHUNDREDFORTYCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OVERHUNDREDFORTYCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOVERHUNDREDFORTYCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOTALCHECKSCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTALCHECKSCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZeroValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZeroValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredFifteenValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredFifteenValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredTwentyValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredTwentyValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredThirtyValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredThirtyValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredFortyValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredFortyValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OverHundredFortyValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverHundredFortyValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalChecksValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalChecksValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZeroPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZeroPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredFifteenPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredFifteenPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredTwentyPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredTwentyPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredThirtyPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredThirtyPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HundredFortyPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHundredFortyPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OverHundredFortyPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOverHundredFortyPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalChecksPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalChecksPercent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFlag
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As VoucherRdmpAnalysisByVendorRow
            Get
                Return CType(Me.Rows(index),VoucherRdmpAnalysisByVendorRow)
            End Get
        End Property
        
        Public Event VoucherRdmpAnalysisByVendorRowChanging As VoucherRdmpAnalysisByVendorRowChangeEventHandler
        
        Public Event VoucherRdmpAnalysisByVendorRowChanged As VoucherRdmpAnalysisByVendorRowChangeEventHandler
        
        Public Event VoucherRdmpAnalysisByVendorRowDeleting As VoucherRdmpAnalysisByVendorRowChangeEventHandler
        
        Public Event VoucherRdmpAnalysisByVendorRowDeleted As VoucherRdmpAnalysisByVendorRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddVoucherRdmpAnalysisByVendorRow(ByVal row As VoucherRdmpAnalysisByVendorRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddVoucherRdmpAnalysisByVendorRow( _
                    ByVal TRADENAME As String,  _
                    ByVal VENDORID As String,  _
                    ByVal PHYSICALADDRESS1 As String,  _
                    ByVal PHYSICALADDRESS2 As String,  _
                    ByVal PHYSICALCITY As String,  _
                    ByVal PHYSICALZIPCODE As String,  _
                    ByVal COUNTYCD As String,  _
                    ByVal COUNTYNAME As String,  _
                    ByVal ZEROCOUNT As Integer,  _
                    ByVal HUNDREDCOUNT As Integer,  _
                    ByVal HUNDREDFIFTEENCOUNT As Integer,  _
                    ByVal HUNDREDTWENTYCOUNT As Integer,  _
                    ByVal HUNDREDTHIRTYCOUNT As Integer,  _
                    ByVal HUNDREDFORTYCOUNT As Integer,  _
                    ByVal OVERHUNDREDFORTYCOUNT As Integer,  _
                    ByVal TOTALCHECKSCOUNT As Integer,  _
                    ByVal ZeroValue As Double,  _
                    ByVal HundredValue As Double,  _
                    ByVal HundredFifteenValue As Double,  _
                    ByVal HundredTwentyValue As Double,  _
                    ByVal HundredThirtyValue As Double,  _
                    ByVal HundredFortyValue As Double,  _
                    ByVal OverHundredFortyValue As Double,  _
                    ByVal TotalChecksValue As Double,  _
                    ByVal ZeroPercent As Double,  _
                    ByVal HundredPercent As Double,  _
                    ByVal HundredFifteenPercent As Double,  _
                    ByVal HundredTwentyPercent As Double,  _
                    ByVal HundredThirtyPercent As Double,  _
                    ByVal HundredFortyPercent As Double,  _
                    ByVal OverHundredFortyPercent As Double,  _
                    ByVal TotalChecksPercent As Double,  _
                    ByVal Flag As String) As VoucherRdmpAnalysisByVendorRow
            Dim rowVoucherRdmpAnalysisByVendorRow As VoucherRdmpAnalysisByVendorRow = CType(Me.NewRow,VoucherRdmpAnalysisByVendorRow)
            Dim columnValuesArray() As Object = New Object() {TRADENAME, VENDORID, PHYSICALADDRESS1, PHYSICALADDRESS2, PHYSICALCITY, PHYSICALZIPCODE, COUNTYCD, COUNTYNAME, ZEROCOUNT, HUNDREDCOUNT, HUNDREDFIFTEENCOUNT, HUNDREDTWENTYCOUNT, HUNDREDTHIRTYCOUNT, HUNDREDFORTYCOUNT, OVERHUNDREDFORTYCOUNT, TOTALCHECKSCOUNT, ZeroValue, HundredValue, HundredFifteenValue, HundredTwentyValue, HundredThirtyValue, HundredFortyValue, OverHundredFortyValue, TotalChecksValue, ZeroPercent, HundredPercent, HundredFifteenPercent, HundredTwentyPercent, HundredThirtyPercent, HundredFortyPercent, OverHundredFortyPercent, TotalChecksPercent, Flag}
            rowVoucherRdmpAnalysisByVendorRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowVoucherRdmpAnalysisByVendorRow)
            Return rowVoucherRdmpAnalysisByVendorRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VoucherRdmpAnalysisByVendorDataTable = CType(MyBase.Clone,VoucherRdmpAnalysisByVendorDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VoucherRdmpAnalysisByVendorDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTRADENAME = MyBase.Columns("TRADENAME")
            Me.columnVENDORID = MyBase.Columns("VENDORID")
            Me.columnPHYSICALADDRESS1 = MyBase.Columns("PHYSICALADDRESS1")
            Me.columnPHYSICALADDRESS2 = MyBase.Columns("PHYSICALADDRESS2")
            Me.columnPHYSICALCITY = MyBase.Columns("PHYSICALCITY")
            Me.columnPHYSICALZIPCODE = MyBase.Columns("PHYSICALZIPCODE")
            Me.columnCOUNTYCD = MyBase.Columns("COUNTYCD")
            Me.columnCOUNTYNAME = MyBase.Columns("COUNTYNAME")
            Me.columnZEROCOUNT = MyBase.Columns("ZEROCOUNT")
            Me.columnHUNDREDCOUNT = MyBase.Columns("HUNDREDCOUNT")
            Me.columnHUNDREDFIFTEENCOUNT = MyBase.Columns("HUNDREDFIFTEENCOUNT")
            Me.columnHUNDREDTWENTYCOUNT = MyBase.Columns("HUNDREDTWENTYCOUNT")
            Me.columnHUNDREDTHIRTYCOUNT = MyBase.Columns("HUNDREDTHIRTYCOUNT")
            Me.columnHUNDREDFORTYCOUNT = MyBase.Columns("HUNDREDFORTYCOUNT")
            Me.columnOVERHUNDREDFORTYCOUNT = MyBase.Columns("OVERHUNDREDFORTYCOUNT")
            Me.columnTOTALCHECKSCOUNT = MyBase.Columns("TOTALCHECKSCOUNT")
            Me.columnZeroValue = MyBase.Columns("ZeroValue")
            Me.columnHundredValue = MyBase.Columns("HundredValue")
            Me.columnHundredFifteenValue = MyBase.Columns("HundredFifteenValue")
            Me.columnHundredTwentyValue = MyBase.Columns("HundredTwentyValue")
            Me.columnHundredThirtyValue = MyBase.Columns("HundredThirtyValue")
            Me.columnHundredFortyValue = MyBase.Columns("HundredFortyValue")
            Me.columnOverHundredFortyValue = MyBase.Columns("OverHundredFortyValue")
            Me.columnTotalChecksValue = MyBase.Columns("TotalChecksValue")
            Me.columnZeroPercent = MyBase.Columns("ZeroPercent")
            Me.columnHundredPercent = MyBase.Columns("HundredPercent")
            Me.columnHundredFifteenPercent = MyBase.Columns("HundredFifteenPercent")
            Me.columnHundredTwentyPercent = MyBase.Columns("HundredTwentyPercent")
            Me.columnHundredThirtyPercent = MyBase.Columns("HundredThirtyPercent")
            Me.columnHundredFortyPercent = MyBase.Columns("HundredFortyPercent")
            Me.columnOverHundredFortyPercent = MyBase.Columns("OverHundredFortyPercent")
            Me.columnTotalChecksPercent = MyBase.Columns("TotalChecksPercent")
            Me.columnFlag = MyBase.Columns("Flag")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTRADENAME = New Global.System.Data.DataColumn("TRADENAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTRADENAME)
            Me.columnVENDORID = New Global.System.Data.DataColumn("VENDORID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDORID)
            Me.columnPHYSICALADDRESS1 = New Global.System.Data.DataColumn("PHYSICALADDRESS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHYSICALADDRESS1)
            Me.columnPHYSICALADDRESS2 = New Global.System.Data.DataColumn("PHYSICALADDRESS2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHYSICALADDRESS2)
            Me.columnPHYSICALCITY = New Global.System.Data.DataColumn("PHYSICALCITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHYSICALCITY)
            Me.columnPHYSICALZIPCODE = New Global.System.Data.DataColumn("PHYSICALZIPCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHYSICALZIPCODE)
            Me.columnCOUNTYCD = New Global.System.Data.DataColumn("COUNTYCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOUNTYCD)
            Me.columnCOUNTYNAME = New Global.System.Data.DataColumn("COUNTYNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOUNTYNAME)
            Me.columnZEROCOUNT = New Global.System.Data.DataColumn("ZEROCOUNT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZEROCOUNT)
            Me.columnHUNDREDCOUNT = New Global.System.Data.DataColumn("HUNDREDCOUNT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHUNDREDCOUNT)
            Me.columnHUNDREDFIFTEENCOUNT = New Global.System.Data.DataColumn("HUNDREDFIFTEENCOUNT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHUNDREDFIFTEENCOUNT)
            Me.columnHUNDREDTWENTYCOUNT = New Global.System.Data.DataColumn("HUNDREDTWENTYCOUNT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHUNDREDTWENTYCOUNT)
            Me.columnHUNDREDTHIRTYCOUNT = New Global.System.Data.DataColumn("HUNDREDTHIRTYCOUNT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHUNDREDTHIRTYCOUNT)
            Me.columnHUNDREDFORTYCOUNT = New Global.System.Data.DataColumn("HUNDREDFORTYCOUNT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHUNDREDFORTYCOUNT)
            Me.columnOVERHUNDREDFORTYCOUNT = New Global.System.Data.DataColumn("OVERHUNDREDFORTYCOUNT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOVERHUNDREDFORTYCOUNT)
            Me.columnTOTALCHECKSCOUNT = New Global.System.Data.DataColumn("TOTALCHECKSCOUNT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTALCHECKSCOUNT)
            Me.columnZeroValue = New Global.System.Data.DataColumn("ZeroValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZeroValue)
            Me.columnHundredValue = New Global.System.Data.DataColumn("HundredValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredValue)
            Me.columnHundredFifteenValue = New Global.System.Data.DataColumn("HundredFifteenValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredFifteenValue)
            Me.columnHundredTwentyValue = New Global.System.Data.DataColumn("HundredTwentyValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredTwentyValue)
            Me.columnHundredThirtyValue = New Global.System.Data.DataColumn("HundredThirtyValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredThirtyValue)
            Me.columnHundredFortyValue = New Global.System.Data.DataColumn("HundredFortyValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredFortyValue)
            Me.columnOverHundredFortyValue = New Global.System.Data.DataColumn("OverHundredFortyValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverHundredFortyValue)
            Me.columnTotalChecksValue = New Global.System.Data.DataColumn("TotalChecksValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalChecksValue)
            Me.columnZeroPercent = New Global.System.Data.DataColumn("ZeroPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZeroPercent)
            Me.columnHundredPercent = New Global.System.Data.DataColumn("HundredPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredPercent)
            Me.columnHundredFifteenPercent = New Global.System.Data.DataColumn("HundredFifteenPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredFifteenPercent)
            Me.columnHundredTwentyPercent = New Global.System.Data.DataColumn("HundredTwentyPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredTwentyPercent)
            Me.columnHundredThirtyPercent = New Global.System.Data.DataColumn("HundredThirtyPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredThirtyPercent)
            Me.columnHundredFortyPercent = New Global.System.Data.DataColumn("HundredFortyPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHundredFortyPercent)
            Me.columnOverHundredFortyPercent = New Global.System.Data.DataColumn("OverHundredFortyPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOverHundredFortyPercent)
            Me.columnTotalChecksPercent = New Global.System.Data.DataColumn("TotalChecksPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalChecksPercent)
            Me.columnFlag = New Global.System.Data.DataColumn("Flag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlag)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewVoucherRdmpAnalysisByVendorRow() As VoucherRdmpAnalysisByVendorRow
            Return CType(Me.NewRow,VoucherRdmpAnalysisByVendorRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VoucherRdmpAnalysisByVendorRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VoucherRdmpAnalysisByVendorRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.VoucherRdmpAnalysisByVendorRowChangedEvent) Is Nothing) Then
                RaiseEvent VoucherRdmpAnalysisByVendorRowChanged(Me, New VoucherRdmpAnalysisByVendorRowChangeEvent(CType(e.Row,VoucherRdmpAnalysisByVendorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.VoucherRdmpAnalysisByVendorRowChangingEvent) Is Nothing) Then
                RaiseEvent VoucherRdmpAnalysisByVendorRowChanging(Me, New VoucherRdmpAnalysisByVendorRowChangeEvent(CType(e.Row,VoucherRdmpAnalysisByVendorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.VoucherRdmpAnalysisByVendorRowDeletedEvent) Is Nothing) Then
                RaiseEvent VoucherRdmpAnalysisByVendorRowDeleted(Me, New VoucherRdmpAnalysisByVendorRowChangeEvent(CType(e.Row,VoucherRdmpAnalysisByVendorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.VoucherRdmpAnalysisByVendorRowDeletingEvent) Is Nothing) Then
                RaiseEvent VoucherRdmpAnalysisByVendorRowDeleting(Me, New VoucherRdmpAnalysisByVendorRowChangeEvent(CType(e.Row,VoucherRdmpAnalysisByVendorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveVoucherRdmpAnalysisByVendorRow(ByVal row As VoucherRdmpAnalysisByVendorRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsVendorRdmpAnalysisByVendor = New dsVendorRdmpAnalysisByVendor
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
            attribute2.FixedValue = "VoucherRdmpAnalysisByVendorDataTable"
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
        
        Private Sub VoucherRdmpAnalysisByVendorDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.FlagColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class VoucherRdmpAnalysisByVendorRow
        Inherits Global.System.Data.DataRow
        
        Private tableVoucherRdmpAnalysisByVendor As VoucherRdmpAnalysisByVendorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVoucherRdmpAnalysisByVendor = CType(Me.Table,VoucherRdmpAnalysisByVendorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TRADENAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.TRADENAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TRADENAME' in table 'VoucherRdmpAnalysisByVendor' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.TRADENAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VENDORID() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.VENDORIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VENDORID' in table 'VoucherRdmpAnalysisByVendor' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.VENDORIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PHYSICALADDRESS1() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALADDRESS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PHYSICALADDRESS1' in table 'VoucherRdmpAnalysisByVendor' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALADDRESS1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PHYSICALADDRESS2() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALADDRESS2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PHYSICALADDRESS2' in table 'VoucherRdmpAnalysisByVendor' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALADDRESS2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PHYSICALCITY() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALCITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PHYSICALCITY' in table 'VoucherRdmpAnalysisByVendor' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALCITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PHYSICALZIPCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALZIPCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PHYSICALZIPCODE' in table 'VoucherRdmpAnalysisByVendor' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALZIPCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COUNTYCD() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.COUNTYCDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COUNTYCD' in table 'VoucherRdmpAnalysisByVendor' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.COUNTYCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COUNTYNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.COUNTYNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COUNTYNAME' in table 'VoucherRdmpAnalysisByVendor' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.COUNTYNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZEROCOUNT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.ZEROCOUNTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZEROCOUNT' in table 'VoucherRdmpAnalysisByVendor' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.ZEROCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HUNDREDCOUNT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDCOUNTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HUNDREDCOUNT' in table 'VoucherRdmpAnalysisByVendor' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HUNDREDFIFTEENCOUNT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDFIFTEENCOUNTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HUNDREDFIFTEENCOUNT' in table 'VoucherRdmpAnalysisByVendor"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDFIFTEENCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HUNDREDTWENTYCOUNT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDTWENTYCOUNTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HUNDREDTWENTYCOUNT' in table 'VoucherRdmpAnalysisByVendor'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDTWENTYCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HUNDREDTHIRTYCOUNT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDTHIRTYCOUNTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HUNDREDTHIRTYCOUNT' in table 'VoucherRdmpAnalysisByVendor' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDTHIRTYCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HUNDREDFORTYCOUNT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDFORTYCOUNTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HUNDREDFORTYCOUNT' in table 'VoucherRdmpAnalysisByVendor' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDFORTYCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OVERHUNDREDFORTYCOUNT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.OVERHUNDREDFORTYCOUNTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OVERHUNDREDFORTYCOUNT' in table 'VoucherRdmpAnalysisByVend"& _ 
                            "or' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.OVERHUNDREDFORTYCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOTALCHECKSCOUNT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.TOTALCHECKSCOUNTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTALCHECKSCOUNT' in table 'VoucherRdmpAnalysisByVendor' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.TOTALCHECKSCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZeroValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.ZeroValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZeroValue' in table 'VoucherRdmpAnalysisByVendor' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.ZeroValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HundredValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredValue' in table 'VoucherRdmpAnalysisByVendor' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HundredValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredFifteenValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HundredFifteenValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredFifteenValue' in table 'VoucherRdmpAnalysisByVendor'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HundredFifteenValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredTwentyValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HundredTwentyValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredTwentyValue' in table 'VoucherRdmpAnalysisByVendor'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HundredTwentyValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredThirtyValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HundredThirtyValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredThirtyValue' in table 'VoucherRdmpAnalysisByVendor'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HundredThirtyValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredFortyValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HundredFortyValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredFortyValue' in table 'VoucherRdmpAnalysisByVendor' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HundredFortyValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OverHundredFortyValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.OverHundredFortyValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverHundredFortyValue' in table 'VoucherRdmpAnalysisByVend"& _ 
                            "or' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.OverHundredFortyValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalChecksValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.TotalChecksValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalChecksValue' in table 'VoucherRdmpAnalysisByVendor' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.TotalChecksValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZeroPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.ZeroPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZeroPercent' in table 'VoucherRdmpAnalysisByVendor' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.ZeroPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HundredPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredPercent' in table 'VoucherRdmpAnalysisByVendor' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HundredPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredFifteenPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HundredFifteenPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredFifteenPercent' in table 'VoucherRdmpAnalysisByVendo"& _ 
                            "r' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HundredFifteenPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredTwentyPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HundredTwentyPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredTwentyPercent' in table 'VoucherRdmpAnalysisByVendor"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HundredTwentyPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredThirtyPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HundredThirtyPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredThirtyPercent' in table 'VoucherRdmpAnalysisByVendor"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HundredThirtyPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HundredFortyPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.HundredFortyPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HundredFortyPercent' in table 'VoucherRdmpAnalysisByVendor' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.HundredFortyPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OverHundredFortyPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.OverHundredFortyPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverHundredFortyPercent' in table 'VoucherRdmpAnalysisByVen"& _ 
                            "dor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.OverHundredFortyPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalChecksPercent() As Double
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.TotalChecksPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalChecksPercent' in table 'VoucherRdmpAnalysisByVendor'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.TotalChecksPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Flag() As String
            Get
                Try 
                    Return CType(Me(Me.tableVoucherRdmpAnalysisByVendor.FlagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Flag' in table 'VoucherRdmpAnalysisByVendor' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableVoucherRdmpAnalysisByVendor.FlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTRADENAMENull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.TRADENAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTRADENAMENull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.TRADENAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVENDORIDNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.VENDORIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVENDORIDNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.VENDORIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPHYSICALADDRESS1Null() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALADDRESS1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPHYSICALADDRESS1Null()
            Me(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALADDRESS1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPHYSICALADDRESS2Null() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALADDRESS2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPHYSICALADDRESS2Null()
            Me(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALADDRESS2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPHYSICALCITYNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALCITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPHYSICALCITYNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALCITYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPHYSICALZIPCODENull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALZIPCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPHYSICALZIPCODENull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.PHYSICALZIPCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOUNTYCDNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.COUNTYCDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOUNTYCDNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.COUNTYCDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOUNTYNAMENull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.COUNTYNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOUNTYNAMENull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.COUNTYNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZEROCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.ZEROCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZEROCOUNTNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.ZEROCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHUNDREDCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHUNDREDCOUNTNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHUNDREDFIFTEENCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDFIFTEENCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHUNDREDFIFTEENCOUNTNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDFIFTEENCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHUNDREDTWENTYCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDTWENTYCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHUNDREDTWENTYCOUNTNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDTWENTYCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHUNDREDTHIRTYCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDTHIRTYCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHUNDREDTHIRTYCOUNTNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDTHIRTYCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHUNDREDFORTYCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDFORTYCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHUNDREDFORTYCOUNTNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HUNDREDFORTYCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOVERHUNDREDFORTYCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.OVERHUNDREDFORTYCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOVERHUNDREDFORTYCOUNTNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.OVERHUNDREDFORTYCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOTALCHECKSCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.TOTALCHECKSCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOTALCHECKSCOUNTNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.TOTALCHECKSCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZeroValueNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.ZeroValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZeroValueNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.ZeroValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredValueNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HundredValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredValueNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HundredValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredFifteenValueNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HundredFifteenValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredFifteenValueNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HundredFifteenValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredTwentyValueNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HundredTwentyValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredTwentyValueNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HundredTwentyValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredThirtyValueNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HundredThirtyValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredThirtyValueNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HundredThirtyValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredFortyValueNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HundredFortyValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredFortyValueNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HundredFortyValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOverHundredFortyValueNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.OverHundredFortyValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOverHundredFortyValueNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.OverHundredFortyValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalChecksValueNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.TotalChecksValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalChecksValueNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.TotalChecksValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZeroPercentNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.ZeroPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZeroPercentNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.ZeroPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredPercentNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HundredPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredPercentNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HundredPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredFifteenPercentNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HundredFifteenPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredFifteenPercentNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HundredFifteenPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredTwentyPercentNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HundredTwentyPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredTwentyPercentNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HundredTwentyPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredThirtyPercentNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HundredThirtyPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredThirtyPercentNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HundredThirtyPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHundredFortyPercentNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.HundredFortyPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHundredFortyPercentNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.HundredFortyPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOverHundredFortyPercentNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.OverHundredFortyPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOverHundredFortyPercentNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.OverHundredFortyPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalChecksPercentNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.TotalChecksPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalChecksPercentNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.TotalChecksPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFlagNull() As Boolean
            Return Me.IsNull(Me.tableVoucherRdmpAnalysisByVendor.FlagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFlagNull()
            Me(Me.tableVoucherRdmpAnalysisByVendor.FlagColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class VoucherRdmpAnalysisByVendorRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As VoucherRdmpAnalysisByVendorRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As VoucherRdmpAnalysisByVendorRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As VoucherRdmpAnalysisByVendorRow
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
