Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsYearToDateParticipationOutlays"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsYearToDateParticipationOutlays
    Inherits Global.System.Data.DataSet
    
    Private tableYearToDateParticipationOutlays As YearToDateParticipationOutlaysDataTable
    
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
            If (Not (ds.Tables("YearToDateParticipationOutlays")) Is Nothing) Then
                MyBase.Tables.Add(New YearToDateParticipationOutlaysDataTable(ds.Tables("YearToDateParticipationOutlays")))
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
    Public ReadOnly Property YearToDateParticipationOutlays() As YearToDateParticipationOutlaysDataTable
        Get
            Return Me.tableYearToDateParticipationOutlays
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
        Dim cln As dsYearToDateParticipationOutlays = CType(MyBase.Clone,dsYearToDateParticipationOutlays)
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
            If (Not (ds.Tables("YearToDateParticipationOutlays")) Is Nothing) Then
                MyBase.Tables.Add(New YearToDateParticipationOutlaysDataTable(ds.Tables("YearToDateParticipationOutlays")))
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
        Me.tableYearToDateParticipationOutlays = CType(MyBase.Tables("YearToDateParticipationOutlays"),YearToDateParticipationOutlaysDataTable)
        If (initTable = true) Then
            If (Not (Me.tableYearToDateParticipationOutlays) Is Nothing) Then
                Me.tableYearToDateParticipationOutlays.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsYearToDateParticipationOutlays"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsYearToDateParticipationOutlays.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableYearToDateParticipationOutlays = New YearToDateParticipationOutlaysDataTable()
        MyBase.Tables.Add(Me.tableYearToDateParticipationOutlays)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeYearToDateParticipationOutlays() As Boolean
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
        Dim ds As dsYearToDateParticipationOutlays = New dsYearToDateParticipationOutlays()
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
    
    Public Delegate Sub YearToDateParticipationOutlaysRowChangeEventHandler(ByVal sender As Object, ByVal e As YearToDateParticipationOutlaysRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class YearToDateParticipationOutlaysDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnGranteeId As Global.System.Data.DataColumn
        
        Private columnGranteeName As Global.System.Data.DataColumn
        
        Private columnAgencyId As Global.System.Data.DataColumn
        
        Private columnAgencyName As Global.System.Data.DataColumn
        
        Private columnClinicId As Global.System.Data.DataColumn
        
        Private columnClinicName As Global.System.Data.DataColumn
        
        Private columnWicStatus As Global.System.Data.DataColumn
        
        Private columnAMOUNTBREASTFED As Global.System.Data.DataColumn
        
        Private columnOCTCOUNT As Global.System.Data.DataColumn
        
        Private columnNOVCOUNT As Global.System.Data.DataColumn
        
        Private columnDECCOUNT As Global.System.Data.DataColumn
        
        Private columnJANCOUNT As Global.System.Data.DataColumn
        
        Private columnFEBCOUNT As Global.System.Data.DataColumn
        
        Private columnMARCOUNT As Global.System.Data.DataColumn
        
        Private columnAPRCOUNT As Global.System.Data.DataColumn
        
        Private columnMAYCOUNT As Global.System.Data.DataColumn
        
        Private columnJUNCOUNT As Global.System.Data.DataColumn
        
        Private columnJULCOUNT As Global.System.Data.DataColumn
        
        Private columnAUGCOUNT As Global.System.Data.DataColumn
        
        Private columnSEPCOUNT As Global.System.Data.DataColumn
        
        Private columnOCTAmt As Global.System.Data.DataColumn
        
        Private columnNOVAmt As Global.System.Data.DataColumn
        
        Private columnDECAmt As Global.System.Data.DataColumn
        
        Private columnJANAmt As Global.System.Data.DataColumn
        
        Private columnFEBAmt As Global.System.Data.DataColumn
        
        Private columnMARAmt As Global.System.Data.DataColumn
        
        Private columnAPRAmt As Global.System.Data.DataColumn
        
        Private columnMAYAmt As Global.System.Data.DataColumn
        
        Private columnJUNAmt As Global.System.Data.DataColumn
        
        Private columnJULAmt As Global.System.Data.DataColumn
        
        Private columnAUGAmt As Global.System.Data.DataColumn
        
        Private columnSEPAmt As Global.System.Data.DataColumn
        
        Private columnWIC As Global.System.Data.DataColumn
        
        Private columnCOMPLIANCEBUY As Global.System.Data.DataColumn
        
        Private columnComOCT As Global.System.Data.DataColumn
        
        Private columnComNov As Global.System.Data.DataColumn
        
        Private columnComDec As Global.System.Data.DataColumn
        
        Private columnComJan As Global.System.Data.DataColumn
        
        Private columnComFeb As Global.System.Data.DataColumn
        
        Private columnComMar As Global.System.Data.DataColumn
        
        Private columnComApr As Global.System.Data.DataColumn
        
        Private columnComMay As Global.System.Data.DataColumn
        
        Private columnComJun As Global.System.Data.DataColumn
        
        Private columnComJul As Global.System.Data.DataColumn
        
        Private columnComAug As Global.System.Data.DataColumn
        
        Private columnComSep As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "YearToDateParticipationOutlays"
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
        Public ReadOnly Property GranteeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGranteeId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GranteeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGranteeName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgencyIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgencyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AMOUNTBREASTFEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAMOUNTBREASTFED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OCTCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCTCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NOVCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOVCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DECCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDECCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JANCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJANCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FEBCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFEBCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MARCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMARCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property APRCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPRCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAYCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAYCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JUNCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJUNCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JULCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJULCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AUGCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUGCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEPCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEPCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OCTAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCTAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NOVAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOVAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DECAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDECAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JANAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJANAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FEBAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFEBAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MARAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMARAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property APRAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPRAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAYAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAYAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JUNAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJUNAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JULAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJULAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AUGAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUGAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEPAmtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEPAmt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WICColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWIC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COMPLIANCEBUYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPLIANCEBUY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComOCTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComOCT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComNovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComNov
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComDecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComDec
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComJanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComJan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComFebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComFeb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComMarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComMar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComAprColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComApr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComMayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComMay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComJunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComJun
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComJulColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComJul
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComAugColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComAug
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComSepColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComSep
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As YearToDateParticipationOutlaysRow
            Get
                Return CType(Me.Rows(index),YearToDateParticipationOutlaysRow)
            End Get
        End Property
        
        Public Event YearToDateParticipationOutlaysRowChanging As YearToDateParticipationOutlaysRowChangeEventHandler
        
        Public Event YearToDateParticipationOutlaysRowChanged As YearToDateParticipationOutlaysRowChangeEventHandler
        
        Public Event YearToDateParticipationOutlaysRowDeleting As YearToDateParticipationOutlaysRowChangeEventHandler
        
        Public Event YearToDateParticipationOutlaysRowDeleted As YearToDateParticipationOutlaysRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddYearToDateParticipationOutlaysRow(ByVal row As YearToDateParticipationOutlaysRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddYearToDateParticipationOutlaysRow( _
                    ByVal GranteeId As String,  _
                    ByVal GranteeName As String,  _
                    ByVal AgencyId As String,  _
                    ByVal AgencyName As String,  _
                    ByVal ClinicId As String,  _
                    ByVal ClinicName As String,  _
                    ByVal WicStatus As String,  _
                    ByVal AMOUNTBREASTFED As String,  _
                    ByVal OCTCOUNT As Long,  _
                    ByVal NOVCOUNT As Long,  _
                    ByVal DECCOUNT As Long,  _
                    ByVal JANCOUNT As Long,  _
                    ByVal FEBCOUNT As Integer,  _
                    ByVal MARCOUNT As Long,  _
                    ByVal APRCOUNT As Long,  _
                    ByVal MAYCOUNT As Long,  _
                    ByVal JUNCOUNT As Long,  _
                    ByVal JULCOUNT As Long,  _
                    ByVal AUGCOUNT As Long,  _
                    ByVal SEPCOUNT As Long,  _
                    ByVal OCTAmt As Decimal,  _
                    ByVal NOVAmt As Decimal,  _
                    ByVal DECAmt As Decimal,  _
                    ByVal JANAmt As Decimal,  _
                    ByVal FEBAmt As Decimal,  _
                    ByVal MARAmt As Decimal,  _
                    ByVal APRAmt As Decimal,  _
                    ByVal MAYAmt As Decimal,  _
                    ByVal JUNAmt As Decimal,  _
                    ByVal JULAmt As Decimal,  _
                    ByVal AUGAmt As Decimal,  _
                    ByVal SEPAmt As Decimal,  _
                    ByVal WIC As Integer,  _
                    ByVal COMPLIANCEBUY As String,  _
                    ByVal ComOCT As String,  _
                    ByVal ComNov As String,  _
                    ByVal ComDec As String,  _
                    ByVal ComJan As String,  _
                    ByVal ComFeb As String,  _
                    ByVal ComMar As String,  _
                    ByVal ComApr As String,  _
                    ByVal ComMay As String,  _
                    ByVal ComJun As String,  _
                    ByVal ComJul As String,  _
                    ByVal ComAug As String,  _
                    ByVal ComSep As String) As YearToDateParticipationOutlaysRow
            Dim rowYearToDateParticipationOutlaysRow As YearToDateParticipationOutlaysRow = CType(Me.NewRow,YearToDateParticipationOutlaysRow)
            Dim columnValuesArray() As Object = New Object() {GranteeId, GranteeName, AgencyId, AgencyName, ClinicId, ClinicName, WicStatus, AMOUNTBREASTFED, OCTCOUNT, NOVCOUNT, DECCOUNT, JANCOUNT, FEBCOUNT, MARCOUNT, APRCOUNT, MAYCOUNT, JUNCOUNT, JULCOUNT, AUGCOUNT, SEPCOUNT, OCTAmt, NOVAmt, DECAmt, JANAmt, FEBAmt, MARAmt, APRAmt, MAYAmt, JUNAmt, JULAmt, AUGAmt, SEPAmt, WIC, COMPLIANCEBUY, ComOCT, ComNov, ComDec, ComJan, ComFeb, ComMar, ComApr, ComMay, ComJun, ComJul, ComAug, ComSep}
            rowYearToDateParticipationOutlaysRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowYearToDateParticipationOutlaysRow)
            Return rowYearToDateParticipationOutlaysRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As YearToDateParticipationOutlaysDataTable = CType(MyBase.Clone,YearToDateParticipationOutlaysDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New YearToDateParticipationOutlaysDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnGranteeId = MyBase.Columns("GranteeId")
            Me.columnGranteeName = MyBase.Columns("GranteeName")
            Me.columnAgencyId = MyBase.Columns("AgencyId")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnClinicId = MyBase.Columns("ClinicId")
            Me.columnClinicName = MyBase.Columns("ClinicName")
            Me.columnWicStatus = MyBase.Columns("WICSTATUS")
            Me.columnAMOUNTBREASTFED = MyBase.Columns("AMOUNTBREASTFED")
            Me.columnOCTCOUNT = MyBase.Columns("OCTCOUNT")
            Me.columnNOVCOUNT = MyBase.Columns("NOVCOUNT")
            Me.columnDECCOUNT = MyBase.Columns("DECCOUNT")
            Me.columnJANCOUNT = MyBase.Columns("JANCOUNT")
            Me.columnFEBCOUNT = MyBase.Columns("FEBCOUNT")
            Me.columnMARCOUNT = MyBase.Columns("MARCOUNT")
            Me.columnAPRCOUNT = MyBase.Columns("APRCOUNT")
            Me.columnMAYCOUNT = MyBase.Columns("MAYCOUNT")
            Me.columnJUNCOUNT = MyBase.Columns("JUNCOUNT")
            Me.columnJULCOUNT = MyBase.Columns("JULCOUNT")
            Me.columnAUGCOUNT = MyBase.Columns("AUGCOUNT")
            Me.columnSEPCOUNT = MyBase.Columns("SEPCOUNT")
            Me.columnOCTAmt = MyBase.Columns("OCTAmt")
            Me.columnNOVAmt = MyBase.Columns("NOVAmt")
            Me.columnDECAmt = MyBase.Columns("DECAmt")
            Me.columnJANAmt = MyBase.Columns("JANAmt")
            Me.columnFEBAmt = MyBase.Columns("FEBAmt")
            Me.columnMARAmt = MyBase.Columns("MARAmt")
            Me.columnAPRAmt = MyBase.Columns("APRAmt")
            Me.columnMAYAmt = MyBase.Columns("MAYAmt")
            Me.columnJUNAmt = MyBase.Columns("JUNAmt")
            Me.columnJULAmt = MyBase.Columns("JULAmt")
            Me.columnAUGAmt = MyBase.Columns("AUGAmt")
            Me.columnSEPAmt = MyBase.Columns("SEPAmt")
            Me.columnWIC = MyBase.Columns("WIC")
            Me.columnCOMPLIANCEBUY = MyBase.Columns("COMPLIANCEBUY")
            Me.columnComOCT = MyBase.Columns("ComOct")
            Me.columnComNov = MyBase.Columns("ComNov")
            Me.columnComDec = MyBase.Columns("ComDec")
            Me.columnComJan = MyBase.Columns("ComJan")
            Me.columnComFeb = MyBase.Columns("ComFeb")
            Me.columnComMar = MyBase.Columns("ComMar")
            Me.columnComApr = MyBase.Columns("ComApr")
            Me.columnComMay = MyBase.Columns("ComMay")
            Me.columnComJun = MyBase.Columns("ComJun")
            Me.columnComJul = MyBase.Columns("ComJul")
            Me.columnComAug = MyBase.Columns("ComAug")
            Me.columnComSep = MyBase.Columns("ComSep")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnGranteeId = New Global.System.Data.DataColumn("GranteeId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGranteeId)
            Me.columnGranteeName = New Global.System.Data.DataColumn("GranteeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGranteeName)
            Me.columnAgencyId = New Global.System.Data.DataColumn("AgencyId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyId)
            Me.columnAgencyName = New Global.System.Data.DataColumn("AgencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyName)
            Me.columnClinicId = New Global.System.Data.DataColumn("ClinicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicId)
            Me.columnClinicName = New Global.System.Data.DataColumn("ClinicName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicName)
            Me.columnWicStatus = New Global.System.Data.DataColumn("WICSTATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnWicStatus.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "WicStatus")
            Me.columnWicStatus.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "WicStatusColumn")
            Me.columnWicStatus.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnWicStatus")
            Me.columnWicStatus.ExtendedProperties.Add("Generator_UserColumnName", "WICSTATUS")
            MyBase.Columns.Add(Me.columnWicStatus)
            Me.columnAMOUNTBREASTFED = New Global.System.Data.DataColumn("AMOUNTBREASTFED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAMOUNTBREASTFED)
            Me.columnOCTCOUNT = New Global.System.Data.DataColumn("OCTCOUNT", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCTCOUNT)
            Me.columnNOVCOUNT = New Global.System.Data.DataColumn("NOVCOUNT", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOVCOUNT)
            Me.columnDECCOUNT = New Global.System.Data.DataColumn("DECCOUNT", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDECCOUNT)
            Me.columnJANCOUNT = New Global.System.Data.DataColumn("JANCOUNT", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJANCOUNT)
            Me.columnFEBCOUNT = New Global.System.Data.DataColumn("FEBCOUNT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFEBCOUNT)
            Me.columnMARCOUNT = New Global.System.Data.DataColumn("MARCOUNT", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMARCOUNT)
            Me.columnAPRCOUNT = New Global.System.Data.DataColumn("APRCOUNT", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPRCOUNT)
            Me.columnMAYCOUNT = New Global.System.Data.DataColumn("MAYCOUNT", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAYCOUNT)
            Me.columnJUNCOUNT = New Global.System.Data.DataColumn("JUNCOUNT", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJUNCOUNT)
            Me.columnJULCOUNT = New Global.System.Data.DataColumn("JULCOUNT", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJULCOUNT)
            Me.columnAUGCOUNT = New Global.System.Data.DataColumn("AUGCOUNT", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUGCOUNT)
            Me.columnSEPCOUNT = New Global.System.Data.DataColumn("SEPCOUNT", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEPCOUNT)
            Me.columnOCTAmt = New Global.System.Data.DataColumn("OCTAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCTAmt)
            Me.columnNOVAmt = New Global.System.Data.DataColumn("NOVAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOVAmt)
            Me.columnDECAmt = New Global.System.Data.DataColumn("DECAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDECAmt)
            Me.columnJANAmt = New Global.System.Data.DataColumn("JANAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJANAmt)
            Me.columnFEBAmt = New Global.System.Data.DataColumn("FEBAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFEBAmt)
            Me.columnMARAmt = New Global.System.Data.DataColumn("MARAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMARAmt)
            Me.columnAPRAmt = New Global.System.Data.DataColumn("APRAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPRAmt)
            Me.columnMAYAmt = New Global.System.Data.DataColumn("MAYAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAYAmt)
            Me.columnJUNAmt = New Global.System.Data.DataColumn("JUNAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJUNAmt)
            Me.columnJULAmt = New Global.System.Data.DataColumn("JULAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJULAmt)
            Me.columnAUGAmt = New Global.System.Data.DataColumn("AUGAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUGAmt)
            Me.columnSEPAmt = New Global.System.Data.DataColumn("SEPAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEPAmt)
            Me.columnWIC = New Global.System.Data.DataColumn("WIC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWIC)
            Me.columnCOMPLIANCEBUY = New Global.System.Data.DataColumn("COMPLIANCEBUY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPLIANCEBUY)
            Me.columnComOCT = New Global.System.Data.DataColumn("ComOct", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnComOCT.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "ComOCT")
            Me.columnComOCT.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "ComOCTColumn")
            Me.columnComOCT.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnComOCT")
            Me.columnComOCT.ExtendedProperties.Add("Generator_UserColumnName", "ComOct")
            MyBase.Columns.Add(Me.columnComOCT)
            Me.columnComNov = New Global.System.Data.DataColumn("ComNov", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComNov)
            Me.columnComDec = New Global.System.Data.DataColumn("ComDec", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComDec)
            Me.columnComJan = New Global.System.Data.DataColumn("ComJan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComJan)
            Me.columnComFeb = New Global.System.Data.DataColumn("ComFeb", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComFeb)
            Me.columnComMar = New Global.System.Data.DataColumn("ComMar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComMar)
            Me.columnComApr = New Global.System.Data.DataColumn("ComApr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComApr)
            Me.columnComMay = New Global.System.Data.DataColumn("ComMay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComMay)
            Me.columnComJun = New Global.System.Data.DataColumn("ComJun", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComJun)
            Me.columnComJul = New Global.System.Data.DataColumn("ComJul", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComJul)
            Me.columnComAug = New Global.System.Data.DataColumn("ComAug", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComAug)
            Me.columnComSep = New Global.System.Data.DataColumn("ComSep", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComSep)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewYearToDateParticipationOutlaysRow() As YearToDateParticipationOutlaysRow
            Return CType(Me.NewRow,YearToDateParticipationOutlaysRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New YearToDateParticipationOutlaysRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(YearToDateParticipationOutlaysRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.YearToDateParticipationOutlaysRowChangedEvent) Is Nothing) Then
                RaiseEvent YearToDateParticipationOutlaysRowChanged(Me, New YearToDateParticipationOutlaysRowChangeEvent(CType(e.Row,YearToDateParticipationOutlaysRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.YearToDateParticipationOutlaysRowChangingEvent) Is Nothing) Then
                RaiseEvent YearToDateParticipationOutlaysRowChanging(Me, New YearToDateParticipationOutlaysRowChangeEvent(CType(e.Row,YearToDateParticipationOutlaysRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.YearToDateParticipationOutlaysRowDeletedEvent) Is Nothing) Then
                RaiseEvent YearToDateParticipationOutlaysRowDeleted(Me, New YearToDateParticipationOutlaysRowChangeEvent(CType(e.Row,YearToDateParticipationOutlaysRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.YearToDateParticipationOutlaysRowDeletingEvent) Is Nothing) Then
                RaiseEvent YearToDateParticipationOutlaysRowDeleting(Me, New YearToDateParticipationOutlaysRowChangeEvent(CType(e.Row,YearToDateParticipationOutlaysRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveYearToDateParticipationOutlaysRow(ByVal row As YearToDateParticipationOutlaysRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsYearToDateParticipationOutlays = New dsYearToDateParticipationOutlays()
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
            attribute2.FixedValue = "YearToDateParticipationOutlaysDataTable"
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
    Partial Public Class YearToDateParticipationOutlaysRow
        Inherits Global.System.Data.DataRow
        
        Private tableYearToDateParticipationOutlays As YearToDateParticipationOutlaysDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableYearToDateParticipationOutlays = CType(Me.Table,YearToDateParticipationOutlaysDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeId() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.GranteeIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeId' in table 'YearToDateParticipationOutlays' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.GranteeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GranteeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.GranteeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GranteeName' in table 'YearToDateParticipationOutlays' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.GranteeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyId() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.AgencyIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyId' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.AgencyIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.AgencyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyName' in table 'YearToDateParticipationOutlays' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.AgencyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicId() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ClinicIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicId' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ClinicIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicName() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ClinicNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClinicName' in table 'YearToDateParticipationOutlays' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ClinicNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.WicStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WICSTATUS' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.WicStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AMOUNTBREASTFED() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.AMOUNTBREASTFEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AMOUNTBREASTFED' in table 'YearToDateParticipationOutlays' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.AMOUNTBREASTFEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCTCOUNT() As Long
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.OCTCOUNTColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCTCOUNT' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.OCTCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOVCOUNT() As Long
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.NOVCOUNTColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOVCOUNT' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.NOVCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DECCOUNT() As Long
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.DECCOUNTColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DECCOUNT' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.DECCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JANCOUNT() As Long
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.JANCOUNTColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JANCOUNT' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.JANCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FEBCOUNT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.FEBCOUNTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FEBCOUNT' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.FEBCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MARCOUNT() As Long
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.MARCOUNTColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MARCOUNT' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.MARCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APRCOUNT() As Long
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.APRCOUNTColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APRCOUNT' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.APRCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAYCOUNT() As Long
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.MAYCOUNTColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAYCOUNT' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.MAYCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUNCOUNT() As Long
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.JUNCOUNTColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUNCOUNT' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.JUNCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JULCOUNT() As Long
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.JULCOUNTColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JULCOUNT' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.JULCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUGCOUNT() As Long
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.AUGCOUNTColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUGCOUNT' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.AUGCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEPCOUNT() As Long
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.SEPCOUNTColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEPCOUNT' in table 'YearToDateParticipationOutlays' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.SEPCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCTAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.OCTAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCTAmt' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.OCTAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOVAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.NOVAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOVAmt' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.NOVAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DECAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.DECAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DECAmt' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.DECAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JANAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.JANAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JANAmt' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.JANAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FEBAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.FEBAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FEBAmt' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.FEBAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MARAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.MARAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MARAmt' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.MARAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APRAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.APRAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APRAmt' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.APRAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAYAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.MAYAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAYAmt' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.MAYAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUNAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.JUNAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUNAmt' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.JUNAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JULAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.JULAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JULAmt' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.JULAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUGAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.AUGAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUGAmt' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.AUGAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEPAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.SEPAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEPAmt' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.SEPAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WIC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.WICColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WIC' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.WICColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMPLIANCEBUY() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.COMPLIANCEBUYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPLIANCEBUY' in table 'YearToDateParticipationOutlays' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.COMPLIANCEBUYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComOCT() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ComOCTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComOct' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ComOCTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComNov() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ComNovColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComNov' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ComNovColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComDec() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ComDecColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComDec' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ComDecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComJan() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ComJanColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComJan' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ComJanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComFeb() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ComFebColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComFeb' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ComFebColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComMar() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ComMarColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComMar' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ComMarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComApr() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ComAprColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComApr' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ComAprColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComMay() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ComMayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComMay' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ComMayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComJun() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ComJunColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComJun' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ComJunColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComJul() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ComJulColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComJul' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ComJulColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComAug() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ComAugColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComAug' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ComAugColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComSep() As String
            Get
                Try 
                    Return CType(Me(Me.tableYearToDateParticipationOutlays.ComSepColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComSep' in table 'YearToDateParticipationOutlays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableYearToDateParticipationOutlays.ComSepColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeIdNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.GranteeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeIdNull()
            Me(Me.tableYearToDateParticipationOutlays.GranteeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGranteeNameNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.GranteeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGranteeNameNull()
            Me(Me.tableYearToDateParticipationOutlays.GranteeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIdNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.AgencyIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIdNull()
            Me(Me.tableYearToDateParticipationOutlays.AgencyIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.AgencyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyNameNull()
            Me(Me.tableYearToDateParticipationOutlays.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicIdNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ClinicIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicIdNull()
            Me(Me.tableYearToDateParticipationOutlays.ClinicIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinicNameNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ClinicNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinicNameNull()
            Me(Me.tableYearToDateParticipationOutlays.ClinicNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicStatusNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.WicStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicStatusNull()
            Me(Me.tableYearToDateParticipationOutlays.WicStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAMOUNTBREASTFEDNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.AMOUNTBREASTFEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAMOUNTBREASTFEDNull()
            Me(Me.tableYearToDateParticipationOutlays.AMOUNTBREASTFEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCTCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.OCTCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCTCOUNTNull()
            Me(Me.tableYearToDateParticipationOutlays.OCTCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOVCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.NOVCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOVCOUNTNull()
            Me(Me.tableYearToDateParticipationOutlays.NOVCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDECCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.DECCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDECCOUNTNull()
            Me(Me.tableYearToDateParticipationOutlays.DECCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJANCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.JANCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJANCOUNTNull()
            Me(Me.tableYearToDateParticipationOutlays.JANCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFEBCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.FEBCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFEBCOUNTNull()
            Me(Me.tableYearToDateParticipationOutlays.FEBCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMARCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.MARCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMARCOUNTNull()
            Me(Me.tableYearToDateParticipationOutlays.MARCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPRCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.APRCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPRCOUNTNull()
            Me(Me.tableYearToDateParticipationOutlays.APRCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAYCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.MAYCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAYCOUNTNull()
            Me(Me.tableYearToDateParticipationOutlays.MAYCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJUNCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.JUNCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJUNCOUNTNull()
            Me(Me.tableYearToDateParticipationOutlays.JUNCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJULCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.JULCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJULCOUNTNull()
            Me(Me.tableYearToDateParticipationOutlays.JULCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAUGCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.AUGCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAUGCOUNTNull()
            Me(Me.tableYearToDateParticipationOutlays.AUGCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEPCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.SEPCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEPCOUNTNull()
            Me(Me.tableYearToDateParticipationOutlays.SEPCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCTAmtNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.OCTAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCTAmtNull()
            Me(Me.tableYearToDateParticipationOutlays.OCTAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOVAmtNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.NOVAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOVAmtNull()
            Me(Me.tableYearToDateParticipationOutlays.NOVAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDECAmtNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.DECAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDECAmtNull()
            Me(Me.tableYearToDateParticipationOutlays.DECAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJANAmtNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.JANAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJANAmtNull()
            Me(Me.tableYearToDateParticipationOutlays.JANAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFEBAmtNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.FEBAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFEBAmtNull()
            Me(Me.tableYearToDateParticipationOutlays.FEBAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMARAmtNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.MARAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMARAmtNull()
            Me(Me.tableYearToDateParticipationOutlays.MARAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPRAmtNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.APRAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPRAmtNull()
            Me(Me.tableYearToDateParticipationOutlays.APRAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAYAmtNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.MAYAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAYAmtNull()
            Me(Me.tableYearToDateParticipationOutlays.MAYAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJUNAmtNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.JUNAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJUNAmtNull()
            Me(Me.tableYearToDateParticipationOutlays.JUNAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJULAmtNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.JULAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJULAmtNull()
            Me(Me.tableYearToDateParticipationOutlays.JULAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAUGAmtNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.AUGAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAUGAmtNull()
            Me(Me.tableYearToDateParticipationOutlays.AUGAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEPAmtNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.SEPAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEPAmtNull()
            Me(Me.tableYearToDateParticipationOutlays.SEPAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWICNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.WICColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWICNull()
            Me(Me.tableYearToDateParticipationOutlays.WICColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOMPLIANCEBUYNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.COMPLIANCEBUYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOMPLIANCEBUYNull()
            Me(Me.tableYearToDateParticipationOutlays.COMPLIANCEBUYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComOCTNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ComOCTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComOCTNull()
            Me(Me.tableYearToDateParticipationOutlays.ComOCTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComNovNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ComNovColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComNovNull()
            Me(Me.tableYearToDateParticipationOutlays.ComNovColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComDecNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ComDecColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComDecNull()
            Me(Me.tableYearToDateParticipationOutlays.ComDecColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComJanNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ComJanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComJanNull()
            Me(Me.tableYearToDateParticipationOutlays.ComJanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComFebNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ComFebColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComFebNull()
            Me(Me.tableYearToDateParticipationOutlays.ComFebColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComMarNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ComMarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComMarNull()
            Me(Me.tableYearToDateParticipationOutlays.ComMarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComAprNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ComAprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComAprNull()
            Me(Me.tableYearToDateParticipationOutlays.ComAprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComMayNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ComMayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComMayNull()
            Me(Me.tableYearToDateParticipationOutlays.ComMayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComJunNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ComJunColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComJunNull()
            Me(Me.tableYearToDateParticipationOutlays.ComJunColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComJulNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ComJulColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComJulNull()
            Me(Me.tableYearToDateParticipationOutlays.ComJulColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComAugNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ComAugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComAugNull()
            Me(Me.tableYearToDateParticipationOutlays.ComAugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComSepNull() As Boolean
            Return Me.IsNull(Me.tableYearToDateParticipationOutlays.ComSepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComSepNull()
            Me(Me.tableYearToDateParticipationOutlays.ComSepColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class YearToDateParticipationOutlaysRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As YearToDateParticipationOutlaysRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As YearToDateParticipationOutlaysRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As YearToDateParticipationOutlaysRow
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
