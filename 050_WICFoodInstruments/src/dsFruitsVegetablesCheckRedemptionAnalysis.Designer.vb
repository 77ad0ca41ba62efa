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
 Global.System.Xml.Serialization.XmlRootAttribute("dsFruitsVegetablesCheckRedemptionAnalysis"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsFruitsVegetablesCheckRedemptionAnalysis
    Inherits Global.System.Data.DataSet
    
    Private tableFruitsVegetablesCheckRedemptionAnalysisVendor As FruitsVegetablesCheckRedemptionAnalysisVendorDataTable
    
    Private tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty As FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable
    
    Private tableFruitsVegetablesCheckRedemptionAnalysisVendorState As FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable
    
    Private tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup As FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable
    
    Private tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable
    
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
            If (Not (ds.Tables("FruitsVegetablesCheckRedemptionAnalysisVendor")) Is Nothing) Then
                MyBase.Tables.Add(New FruitsVegetablesCheckRedemptionAnalysisVendorDataTable(ds.Tables("FruitsVegetablesCheckRedemptionAnalysisVendor")))
            End If
            If (Not (ds.Tables("FruitsVegetablesCheckRedemptionAnalysisVendorCounty")) Is Nothing) Then
                MyBase.Tables.Add(New FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable(ds.Tables("FruitsVegetablesCheckRedemptionAnalysisVendorCounty")))
            End If
            If (Not (ds.Tables("FruitsVegetablesCheckRedemptionAnalysisVendorState")) Is Nothing) Then
                MyBase.Tables.Add(New FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable(ds.Tables("FruitsVegetablesCheckRedemptionAnalysisVendorState")))
            End If
            If (Not (ds.Tables("FruitsVegetablesCheckRedemptionAnalysisPeerGroup")) Is Nothing) Then
                MyBase.Tables.Add(New FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable(ds.Tables("FruitsVegetablesCheckRedemptionAnalysisPeerGroup")))
            End If
            If (Not (ds.Tables("FruitsVegetablesCheckRedemptionAnalysisPeerGroupState")) Is Nothing) Then
                MyBase.Tables.Add(New FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable(ds.Tables("FruitsVegetablesCheckRedemptionAnalysisPeerGroupState")))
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
    Public ReadOnly Property FruitsVegetablesCheckRedemptionAnalysisVendor() As FruitsVegetablesCheckRedemptionAnalysisVendorDataTable
        Get
            Return Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FruitsVegetablesCheckRedemptionAnalysisVendorCounty() As FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable
        Get
            Return Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FruitsVegetablesCheckRedemptionAnalysisVendorState() As FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable
        Get
            Return Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FruitsVegetablesCheckRedemptionAnalysisPeerGroup() As FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable
        Get
            Return Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FruitsVegetablesCheckRedemptionAnalysisPeerGroupState() As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable
        Get
            Return Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState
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
        Dim cln As dsFruitsVegetablesCheckRedemptionAnalysis = CType(MyBase.Clone,dsFruitsVegetablesCheckRedemptionAnalysis)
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
            If (Not (ds.Tables("FruitsVegetablesCheckRedemptionAnalysisVendor")) Is Nothing) Then
                MyBase.Tables.Add(New FruitsVegetablesCheckRedemptionAnalysisVendorDataTable(ds.Tables("FruitsVegetablesCheckRedemptionAnalysisVendor")))
            End If
            If (Not (ds.Tables("FruitsVegetablesCheckRedemptionAnalysisVendorCounty")) Is Nothing) Then
                MyBase.Tables.Add(New FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable(ds.Tables("FruitsVegetablesCheckRedemptionAnalysisVendorCounty")))
            End If
            If (Not (ds.Tables("FruitsVegetablesCheckRedemptionAnalysisVendorState")) Is Nothing) Then
                MyBase.Tables.Add(New FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable(ds.Tables("FruitsVegetablesCheckRedemptionAnalysisVendorState")))
            End If
            If (Not (ds.Tables("FruitsVegetablesCheckRedemptionAnalysisPeerGroup")) Is Nothing) Then
                MyBase.Tables.Add(New FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable(ds.Tables("FruitsVegetablesCheckRedemptionAnalysisPeerGroup")))
            End If
            If (Not (ds.Tables("FruitsVegetablesCheckRedemptionAnalysisPeerGroupState")) Is Nothing) Then
                MyBase.Tables.Add(New FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable(ds.Tables("FruitsVegetablesCheckRedemptionAnalysisPeerGroupState")))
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
        Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor = CType(MyBase.Tables("FruitsVegetablesCheckRedemptionAnalysisVendor"),FruitsVegetablesCheckRedemptionAnalysisVendorDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor) Is Nothing) Then
                Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.InitVars
            End If
        End If
        Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty = CType(MyBase.Tables("FruitsVegetablesCheckRedemptionAnalysisVendorCounty"),FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty) Is Nothing) Then
                Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.InitVars
            End If
        End If
        Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState = CType(MyBase.Tables("FruitsVegetablesCheckRedemptionAnalysisVendorState"),FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState) Is Nothing) Then
                Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.InitVars
            End If
        End If
        Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup = CType(MyBase.Tables("FruitsVegetablesCheckRedemptionAnalysisPeerGroup"),FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup) Is Nothing) Then
                Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.InitVars
            End If
        End If
        Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState = CType(MyBase.Tables("FruitsVegetablesCheckRedemptionAnalysisPeerGroupState"),FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState) Is Nothing) Then
                Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsFruitsVegetablesCheckRedemptionAnalysis"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsFruitsVegetablesCheckRedemptionAnalysis.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor = New FruitsVegetablesCheckRedemptionAnalysisVendorDataTable()
        MyBase.Tables.Add(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor)
        Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty = New FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable()
        MyBase.Tables.Add(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty)
        Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState = New FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable()
        MyBase.Tables.Add(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState)
        Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup = New FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable()
        MyBase.Tables.Add(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup)
        Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState = New FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable()
        MyBase.Tables.Add(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFruitsVegetablesCheckRedemptionAnalysisVendor() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFruitsVegetablesCheckRedemptionAnalysisVendorCounty() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFruitsVegetablesCheckRedemptionAnalysisVendorState() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFruitsVegetablesCheckRedemptionAnalysisPeerGroup() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFruitsVegetablesCheckRedemptionAnalysisPeerGroupState() As Boolean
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
        Dim ds As dsFruitsVegetablesCheckRedemptionAnalysis = New dsFruitsVegetablesCheckRedemptionAnalysis()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisVendorDataTable
        Inherits Global.System.Data.TypedTableBase(Of FruitsVegetablesCheckRedemptionAnalysisVendorRow)
        
        Private columnCOUNTYCD As Global.System.Data.DataColumn
        
        Private columnNAME As Global.System.Data.DataColumn
        
        Private columnVENDORID As Global.System.Data.DataColumn
        
        Private columnSTAMPNUMBER As Global.System.Data.DataColumn
        
        Private columnTRADENAME As Global.System.Data.DataColumn
        
        Private columnPHYSICALADDRESS1 As Global.System.Data.DataColumn
        
        Private columnPHYSICALCITY As Global.System.Data.DataColumn
        
        Private columnPHYSICALSTATECD As Global.System.Data.DataColumn
        
        Private columnPHYSICALZIPCODE As Global.System.Data.DataColumn
        
        Private columnOBLIGATIONAMT As Global.System.Data.DataColumn
        
        Private columnUCnt As Global.System.Data.DataColumn
        
        Private columnUDiff As Global.System.Data.DataColumn
        
        Private columnUAmt As Global.System.Data.DataColumn
        
        Private columnOCnt As Global.System.Data.DataColumn
        
        Private columnODiff As Global.System.Data.DataColumn
        
        Private columnOAmt As Global.System.Data.DataColumn
        
        Private columnFCnt As Global.System.Data.DataColumn
        
        Private columnFAmt As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FruitsVegetablesCheckRedemptionAnalysisVendor"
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
        Public ReadOnly Property COUNTYCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOUNTYCD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAME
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
        Public ReadOnly Property TRADENAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTRADENAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PHYSICALADDRESS1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPHYSICALADDRESS1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PHYSICALCITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPHYSICALCITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PHYSICALSTATECDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPHYSICALSTATECD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PHYSICALZIPCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPHYSICALZIPCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OBLIGATIONAMTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBLIGATIONAMT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUCnt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUDiff
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCnt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ODiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnODiff
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FCntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFCnt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAmt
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As FruitsVegetablesCheckRedemptionAnalysisVendorRow
            Get
                Return CType(Me.Rows(index),FruitsVegetablesCheckRedemptionAnalysisVendorRow)
            End Get
        End Property
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisVendorRowChanging As FruitsVegetablesCheckRedemptionAnalysisVendorRowChangeEventHandler
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisVendorRowChanged As FruitsVegetablesCheckRedemptionAnalysisVendorRowChangeEventHandler
        
    End Class
    
End Class
