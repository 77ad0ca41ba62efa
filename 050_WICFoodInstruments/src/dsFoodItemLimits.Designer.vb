Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsFoodItemLimits"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsFoodItemLimits
    Inherits Global.System.Data.DataSet
    
    Private tableFoodItemLimits As FoodItemLimitsDataTable
    
    Private tableAgeCategories As AgeCategoriesDataTable
    
    Private tableWicStatuses As WicStatusesDataTable
    
    Private tableFoodCategories As FoodCategoriesDataTable
    
    Private tableBreastFeedingAmounts As BreastFeedingAmountsDataTable
    
    Private tableMultiples As MultiplesDataTable
    
    Private tableDistributions As DistributionsDataTable
    
    Private tableBASEFOODCATEGORYLIMITS As BASEFOODCATEGORYLIMITSDataTable
    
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
            If (Not (ds.Tables("FoodItemLimits")) Is Nothing) Then
                MyBase.Tables.Add(New FoodItemLimitsDataTable(ds.Tables("FoodItemLimits")))
            End If
            If (Not (ds.Tables("AgeCategories")) Is Nothing) Then
                MyBase.Tables.Add(New AgeCategoriesDataTable(ds.Tables("AgeCategories")))
            End If
            If (Not (ds.Tables("WicStatuses")) Is Nothing) Then
                MyBase.Tables.Add(New WicStatusesDataTable(ds.Tables("WicStatuses")))
            End If
            If (Not (ds.Tables("FoodCategories")) Is Nothing) Then
                MyBase.Tables.Add(New FoodCategoriesDataTable(ds.Tables("FoodCategories")))
            End If
            If (Not (ds.Tables("BreastFeedingAmounts")) Is Nothing) Then
                MyBase.Tables.Add(New BreastFeedingAmountsDataTable(ds.Tables("BreastFeedingAmounts")))
            End If
            If (Not (ds.Tables("Multiples")) Is Nothing) Then
                MyBase.Tables.Add(New MultiplesDataTable(ds.Tables("Multiples")))
            End If
            If (Not (ds.Tables("Distributions")) Is Nothing) Then
                MyBase.Tables.Add(New DistributionsDataTable(ds.Tables("Distributions")))
            End If
            If (Not (ds.Tables("BASEFOODCATEGORYLIMITS")) Is Nothing) Then
                MyBase.Tables.Add(New BASEFOODCATEGORYLIMITSDataTable(ds.Tables("BASEFOODCATEGORYLIMITS")))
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
    Public ReadOnly Property FoodItemLimits() As FoodItemLimitsDataTable
        Get
            Return Me.tableFoodItemLimits
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AgeCategories() As AgeCategoriesDataTable
        Get
            Return Me.tableAgeCategories
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WicStatuses() As WicStatusesDataTable
        Get
            Return Me.tableWicStatuses
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FoodCategories() As FoodCategoriesDataTable
        Get
            Return Me.tableFoodCategories
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BreastFeedingAmounts() As BreastFeedingAmountsDataTable
        Get
            Return Me.tableBreastFeedingAmounts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Multiples() As MultiplesDataTable
        Get
            Return Me.tableMultiples
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Distributions() As DistributionsDataTable
        Get
            Return Me.tableDistributions
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BASEFOODCATEGORYLIMITS() As BASEFOODCATEGORYLIMITSDataTable
        Get
            Return Me.tableBASEFOODCATEGORYLIMITS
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
        Dim cln As dsFoodItemLimits = CType(MyBase.Clone,dsFoodItemLimits)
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
            If (Not (ds.Tables("FoodItemLimits")) Is Nothing) Then
                MyBase.Tables.Add(New FoodItemLimitsDataTable(ds.Tables("FoodItemLimits")))
            End If
            If (Not (ds.Tables("AgeCategories")) Is Nothing) Then
                MyBase.Tables.Add(New AgeCategoriesDataTable(ds.Tables("AgeCategories")))
            End If
            If (Not (ds.Tables("WicStatuses")) Is Nothing) Then
                MyBase.Tables.Add(New WicStatusesDataTable(ds.Tables("WicStatuses")))
            End If
            If (Not (ds.Tables("FoodCategories")) Is Nothing) Then
                MyBase.Tables.Add(New FoodCategoriesDataTable(ds.Tables("FoodCategories")))
            End If
            If (Not (ds.Tables("BreastFeedingAmounts")) Is Nothing) Then
                MyBase.Tables.Add(New BreastFeedingAmountsDataTable(ds.Tables("BreastFeedingAmounts")))
            End If
            If (Not (ds.Tables("Multiples")) Is Nothing) Then
                MyBase.Tables.Add(New MultiplesDataTable(ds.Tables("Multiples")))
            End If
            If (Not (ds.Tables("Distributions")) Is Nothing) Then
                MyBase.Tables.Add(New DistributionsDataTable(ds.Tables("Distributions")))
            End If
            If (Not (ds.Tables("BASEFOODCATEGORYLIMITS")) Is Nothing) Then
                MyBase.Tables.Add(New BASEFOODCATEGORYLIMITSDataTable(ds.Tables("BASEFOODCATEGORYLIMITS")))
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
        Me.tableFoodItemLimits = CType(MyBase.Tables("FoodItemLimits"),FoodItemLimitsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFoodItemLimits) Is Nothing) Then
                Me.tableFoodItemLimits.InitVars
            End If
        End If
        Me.tableAgeCategories = CType(MyBase.Tables("AgeCategories"),AgeCategoriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAgeCategories) Is Nothing) Then
                Me.tableAgeCategories.InitVars
            End If
        End If
        Me.tableWicStatuses = CType(MyBase.Tables("WicStatuses"),WicStatusesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableWicStatuses) Is Nothing) Then
                Me.tableWicStatuses.InitVars
            End If
        End If
        Me.tableFoodCategories = CType(MyBase.Tables("FoodCategories"),FoodCategoriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFoodCategories) Is Nothing) Then
                Me.tableFoodCategories.InitVars
            End If
        End If
        Me.tableBreastFeedingAmounts = CType(MyBase.Tables("BreastFeedingAmounts"),BreastFeedingAmountsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBreastFeedingAmounts) Is Nothing) Then
                Me.tableBreastFeedingAmounts.InitVars
            End If
        End If
        Me.tableMultiples = CType(MyBase.Tables("Multiples"),MultiplesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMultiples) Is Nothing) Then
                Me.tableMultiples.InitVars
            End If
        End If
        Me.tableDistributions = CType(MyBase.Tables("Distributions"),DistributionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDistributions) Is Nothing) Then
                Me.tableDistributions.InitVars
            End If
        End If
        Me.tableBASEFOODCATEGORYLIMITS = CType(MyBase.Tables("BASEFOODCATEGORYLIMITS"),BASEFOODCATEGORYLIMITSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBASEFOODCATEGORYLIMITS) Is Nothing) Then
                Me.tableBASEFOODCATEGORYLIMITS.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsFoodItemLimits"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableFoodItemLimits = New FoodItemLimitsDataTable()
        MyBase.Tables.Add(Me.tableFoodItemLimits)
        Me.tableAgeCategories = New AgeCategoriesDataTable()
        MyBase.Tables.Add(Me.tableAgeCategories)
        Me.tableWicStatuses = New WicStatusesDataTable()
        MyBase.Tables.Add(Me.tableWicStatuses)
        Me.tableFoodCategories = New FoodCategoriesDataTable()
        MyBase.Tables.Add(Me.tableFoodCategories)
        Me.tableBreastFeedingAmounts = New BreastFeedingAmountsDataTable()
        MyBase.Tables.Add(Me.tableBreastFeedingAmounts)
        Me.tableMultiples = New MultiplesDataTable()
        MyBase.Tables.Add(Me.tableMultiples)
        Me.tableDistributions = New DistributionsDataTable()
        MyBase.Tables.Add(Me.tableDistributions)
        Me.tableBASEFOODCATEGORYLIMITS = New BASEFOODCATEGORYLIMITSDataTable()
        MyBase.Tables.Add(Me.tableBASEFOODCATEGORYLIMITS)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFoodItemLimits() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAgeCategories() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeWicStatuses() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFoodCategories() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBreastFeedingAmounts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMultiples() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDistributions() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBASEFOODCATEGORYLIMITS() As Boolean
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
        Dim ds As dsFoodItemLimits = New dsFoodItemLimits()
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class FoodItemLimitsDataTable
        Inherits Global.System.Data.TypedTableBase(Of FoodItemLimitsRow)
        
        Private columnFoodItemID As Global.System.Data.DataColumn
        
        Private columnWICSTATUS As Global.System.Data.DataColumn
        
        Private columnAGECATEGORYID As Global.System.Data.DataColumn
        
        Private columnBREASTFEEDINGAMOUNT As Global.System.Data.DataColumn
        
        Private columnMultiples As Global.System.Data.DataColumn
        
        Private columnAgeWic As Global.System.Data.DataColumn
        
        Private columnInitialQty As Global.System.Data.DataColumn
        
        Private columnMinQty As Global.System.Data.DataColumn
        
        Private columnMaxQty As Global.System.Data.DataColumn
        
        Private columnMaxRX As Global.System.Data.DataColumn
        
        Private columnMaxFPIII As Global.System.Data.DataColumn
        
        Private columnMaxQtyOnCheck As Global.System.Data.DataColumn
        
        Private columnIncrementQty As Global.System.Data.DataColumn
        
        Private columnRetailPkgQty As Global.System.Data.DataColumn
        
        Private columnDistribution As Global.System.Data.DataColumn
        
        Private columnIsActive As Global.System.Data.DataColumn
        
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnCREATEDTTM As Global.System.Data.DataColumn
        
        Private columnMODIFYUSERID As Global.System.Data.DataColumn
        
        Private columnMODIFYDTTM As Global.System.Data.DataColumn
        
        Private columnCKey As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FoodItemLimits"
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
        Public ReadOnly Property FoodItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodItemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WICSTATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICSTATUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGECATEGORYIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGECATEGORYID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BREASTFEEDINGAMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBREASTFEEDINGAMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MultiplesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMultiples
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgeWicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgeWic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InitialQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInitialQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MinQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMinQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaxQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaxQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaxRXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaxRX
            End Get
        End Property
        
        Public Event FoodItemLimitsRowChanging As FoodItemLimitsRowChangeEventHandler
        
        Public Event FoodItemLimitsRowChanged As FoodItemLimitsRowChangeEventHandler
        
        Public Event FoodItemLimitsRowDeleting As FoodItemLimitsRowChangeEventHandler
        
        Public Event FoodItemLimitsRowDeleted As FoodItemLimitsRowChangeEventHandler
        
    End Class
    
End Class
