Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsRiskFactorAssociations"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsRiskFactorAssociations
    Inherits Global.System.Data.DataSet
    
    Private tableRiskFactorAssociationRule As RiskFactorAssociationRuleDataTable
    
    Private tableAgeCategories As AgeCategoriesDataTable
    
    Private tableWicStatuses As WicStatusesDataTable
    
    Private tableBreastFeedingAmounts As BreastFeedingAmountsDataTable
    
    Private tableMultiples As MultiplesDataTable
    
    Private tableDistributions As DistributionsDataTable
    
    Private tableRiskFactorAssociations As RiskFactorAssociationsDataTable
    
    Private tableRiskFactors As RiskFactorsDataTable
    
    Private tableFoodItems As FoodItemsDataTable
    
    Private tableRiskFactorMaps As RiskFactorMapsDataTable
    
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
            If (Not (ds.Tables("RiskFactorAssociationRule")) Is Nothing) Then
                MyBase.Tables.Add(New RiskFactorAssociationRuleDataTable(ds.Tables("RiskFactorAssociationRule")))
            End If
            If (Not (ds.Tables("AgeCategories")) Is Nothing) Then
                MyBase.Tables.Add(New AgeCategoriesDataTable(ds.Tables("AgeCategories")))
            End If
            If (Not (ds.Tables("WicStatuses")) Is Nothing) Then
                MyBase.Tables.Add(New WicStatusesDataTable(ds.Tables("WicStatuses")))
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
            If (Not (ds.Tables("RiskFactorAssociations")) Is Nothing) Then
                MyBase.Tables.Add(New RiskFactorAssociationsDataTable(ds.Tables("RiskFactorAssociations")))
            End If
            If (Not (ds.Tables("RiskFactors")) Is Nothing) Then
                MyBase.Tables.Add(New RiskFactorsDataTable(ds.Tables("RiskFactors")))
            End If
            If (Not (ds.Tables("FoodItems")) Is Nothing) Then
                MyBase.Tables.Add(New FoodItemsDataTable(ds.Tables("FoodItems")))
            End If
            If (Not (ds.Tables("RiskFactorMaps")) Is Nothing) Then
                MyBase.Tables.Add(New RiskFactorMapsDataTable(ds.Tables("RiskFactorMaps")))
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
    Public ReadOnly Property RiskFactorAssociationRule() As RiskFactorAssociationRuleDataTable
        Get
            Return Me.tableRiskFactorAssociationRule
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
    Public ReadOnly Property RiskFactorAssociations() As RiskFactorAssociationsDataTable
        Get
            Return Me.tableRiskFactorAssociations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RiskFactors() As RiskFactorsDataTable
        Get
            Return Me.tableRiskFactors
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FoodItems() As FoodItemsDataTable
        Get
            Return Me.tableFoodItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RiskFactorMaps() As RiskFactorMapsDataTable
        Get
            Return Me.tableRiskFactorMaps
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
        Dim cln As dsRiskFactorAssociations = CType(MyBase.Clone,dsRiskFactorAssociations)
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
            If (Not (ds.Tables("RiskFactorAssociationRule")) Is Nothing) Then
                MyBase.Tables.Add(New RiskFactorAssociationRuleDataTable(ds.Tables("RiskFactorAssociationRule")))
            End If
            If (Not (ds.Tables("AgeCategories")) Is Nothing) Then
                MyBase.Tables.Add(New AgeCategoriesDataTable(ds.Tables("AgeCategories")))
            End If
            If (Not (ds.Tables("WicStatuses")) Is Nothing) Then
                MyBase.Tables.Add(New WicStatusesDataTable(ds.Tables("WicStatuses")))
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
            If (Not (ds.Tables("RiskFactorAssociations")) Is Nothing) Then
                MyBase.Tables.Add(New RiskFactorAssociationsDataTable(ds.Tables("RiskFactorAssociations")))
            End If
            If (Not (ds.Tables("RiskFactors")) Is Nothing) Then
                MyBase.Tables.Add(New RiskFactorsDataTable(ds.Tables("RiskFactors")))
            End If
            If (Not (ds.Tables("FoodItems")) Is Nothing) Then
                MyBase.Tables.Add(New FoodItemsDataTable(ds.Tables("FoodItems")))
            End If
            If (Not (ds.Tables("RiskFactorMaps")) Is Nothing) Then
                MyBase.Tables.Add(New RiskFactorMapsDataTable(ds.Tables("RiskFactorMaps")))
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
        Me.tableRiskFactorAssociationRule = CType(MyBase.Tables("RiskFactorAssociationRule"),RiskFactorAssociationRuleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRiskFactorAssociationRule) Is Nothing) Then
                Me.tableRiskFactorAssociationRule.InitVars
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
        Me.tableRiskFactorAssociations = CType(MyBase.Tables("RiskFactorAssociations"),RiskFactorAssociationsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRiskFactorAssociations) Is Nothing) Then
                Me.tableRiskFactorAssociations.InitVars
            End If
        End If
        Me.tableRiskFactors = CType(MyBase.Tables("RiskFactors"),RiskFactorsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRiskFactors) Is Nothing) Then
                Me.tableRiskFactors.InitVars
            End If
        End If
        Me.tableFoodItems = CType(MyBase.Tables("FoodItems"),FoodItemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFoodItems) Is Nothing) Then
                Me.tableFoodItems.InitVars
            End If
        End If
        Me.tableRiskFactorMaps = CType(MyBase.Tables("RiskFactorMaps"),RiskFactorMapsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRiskFactorMaps) Is Nothing) Then
                Me.tableRiskFactorMaps.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsRiskFactorAssociations"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableRiskFactorAssociationRule = New RiskFactorAssociationRuleDataTable
        MyBase.Tables.Add(Me.tableRiskFactorAssociationRule)
        Me.tableAgeCategories = New AgeCategoriesDataTable
        MyBase.Tables.Add(Me.tableAgeCategories)
        Me.tableWicStatuses = New WicStatusesDataTable
        MyBase.Tables.Add(Me.tableWicStatuses)
        Me.tableBreastFeedingAmounts = New BreastFeedingAmountsDataTable
        MyBase.Tables.Add(Me.tableBreastFeedingAmounts)
        Me.tableMultiples = New MultiplesDataTable
        MyBase.Tables.Add(Me.tableMultiples)
        Me.tableDistributions = New DistributionsDataTable
        MyBase.Tables.Add(Me.tableDistributions)
        Me.tableRiskFactorAssociations = New RiskFactorAssociationsDataTable
        MyBase.Tables.Add(Me.tableRiskFactorAssociations)
        Me.tableRiskFactors = New RiskFactorsDataTable
        MyBase.Tables.Add(Me.tableRiskFactors)
        Me.tableFoodItems = New FoodItemsDataTable
        MyBase.Tables.Add(Me.tableFoodItems)
        Me.tableRiskFactorMaps = New RiskFactorMapsDataTable
        MyBase.Tables.Add(Me.tableRiskFactorMaps)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRiskFactorAssociationRule() As Boolean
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
    Private Function ShouldSerializeRiskFactorAssociations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRiskFactors() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFoodItems() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRiskFactorMaps() As Boolean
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
        Dim ds As dsRiskFactorAssociations = New dsRiskFactorAssociations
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class RiskFactorAssociationRuleDataTable
        Inherits Global.System.Data.TypedTableBase(Of RiskFactorAssociationRuleRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RiskFactorAssociationRule"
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
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RiskFactorAssociationRuleRow
            Get
                Return CType(Me.Rows(index),RiskFactorAssociationRuleRow)
            End Get
        End Property
        
        Public Event RiskFactorAssociationRuleRowChanging As RiskFactorAssociationRuleRowChangeEventHandler
        
        Public Event RiskFactorAssociationRuleRowChanged As RiskFactorAssociationRuleRowChangeEventHandler
        
        Public Event RiskFactorAssociationRuleRowDeleting As RiskFactorAssociationRuleRowChangeEventHandler
        
        Public Event RiskFactorAssociationRuleRowDeleted As RiskFactorAssociationRuleRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRiskFactorAssociationRuleRow(ByVal row As RiskFactorAssociationRuleRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRiskFactorAssociationRuleRow(ByVal ID As String, ByVal Description As String) As RiskFactorAssociationRuleRow
            Dim rowRiskFactorAssociationRuleRow As RiskFactorAssociationRuleRow = CType(Me.NewRow,RiskFactorAssociationRuleRow)
            Dim columnValuesArray() As Object = New Object() {ID, Description}
            rowRiskFactorAssociationRuleRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRiskFactorAssociationRuleRow)
            Return rowRiskFactorAssociationRuleRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As String) As RiskFactorAssociationRuleRow
            Return CType(Me.Rows.Find(New Object() {ID}),RiskFactorAssociationRuleRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RiskFactorAssociationRuleDataTable = CType(MyBase.Clone,RiskFactorAssociationRuleDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RiskFactorAssociationRuleDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDescription = MyBase.Columns("Description")
        End Sub
        
    End Class
    
End Class
