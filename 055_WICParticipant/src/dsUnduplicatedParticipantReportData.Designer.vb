Option Strict Off
Option Explicit On


<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 Global.System.Serializable(), _
Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
  Global.System.Xml.Serialization.XmlRootAttribute("dsUnduplicatedParticipantReportData"), _
  Global.System.ComponentModel.ToolboxItem(True), _
Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Public Class dsUnduplicatedParticipantReportData
  Inherits Global.System.Data.DataSet

  Private tableUndupParticipation As UndupParticipationDataTable

  Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Public Sub New()
    MyBase.New()
    Me.BeginInit()
    Me.InitClass()
    Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
    AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
    AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
    Me.EndInit()
  End Sub

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
    MyBase.New(info, context, False)
    If (Me.IsBinarySerialized(info, context) = True) Then
      Me.InitVars(False)
      Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
      AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
      AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
      Return
    End If
    Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
    If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
      Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
      ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
      If (Not (ds.Tables("UndupParticipation")) Is Nothing) Then
        MyBase.Tables.Add(New UndupParticipationDataTable(ds.Tables("UndupParticipation")))
      End If
      Me.DataSetName = ds.DataSetName
      Me.Prefix = ds.Prefix
      Me.Namespace = ds.Namespace
      Me.Locale = ds.Locale
      Me.CaseSensitive = ds.CaseSensitive
      Me.EnforceConstraints = ds.EnforceConstraints
      Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
      Me.InitVars()
    Else
      Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
    End If
    Me.GetSerializationData(info, context)
    Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
    AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
    AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
  End Sub

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.ComponentModel.Browsable(False), _
  Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
Public ReadOnly Property UndupParticipation() As UndupParticipationDataTable
    Get
      Return Me.tableUndupParticipation
    End Get
  End Property

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
Global.System.ComponentModel.BrowsableAttribute(True), _
  Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
    Get
      Return Me._schemaSerializationMode
    End Get
    Set(ByVal value As Global.System.Data.SchemaSerializationMode)
      Me._schemaSerializationMode = value
    End Set
  End Property

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
   Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
    Get
      Return MyBase.Tables
    End Get
  End Property

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
    Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
    Get
      Return MyBase.Relations
    End Get
  End Property

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Protected Overrides Sub InitializeDerivedDataSet()
    Me.BeginInit()
    Me.InitClass()
    Me.EndInit()
  End Sub

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Public Overrides Function Clone() As Global.System.Data.DataSet
    Dim cln As dsUnduplicatedParticipantReportData = CType(MyBase.Clone, dsUnduplicatedParticipantReportData)
    cln.InitVars()
    cln.SchemaSerializationMode = Me.SchemaSerializationMode
    Return cln
  End Function

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Protected Overrides Function ShouldSerializeTables() As Boolean
    Return False
  End Function

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Protected Overrides Function ShouldSerializeRelations() As Boolean
    Return False
  End Function

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
    If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
      Me.Reset()
      Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
      ds.ReadXml(reader)
      If (Not (ds.Tables("UndupParticipation")) Is Nothing) Then
        MyBase.Tables.Add(New UndupParticipationDataTable(ds.Tables("UndupParticipation")))
      End If
      Me.DataSetName = ds.DataSetName
      Me.Prefix = ds.Prefix
      Me.Namespace = ds.Namespace
      Me.Locale = ds.Locale
      Me.CaseSensitive = ds.CaseSensitive
      Me.EnforceConstraints = ds.EnforceConstraints
      Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
      Me.InitVars()
    Else
      Me.ReadXml(reader)
      Me.InitVars()
    End If
  End Sub

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
    Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
    Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
    stream.Position = 0
    Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
  End Function

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Friend Overloads Sub InitVars()
    Me.InitVars(True)
  End Sub

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Friend Overloads Sub InitVars(ByVal initTable As Boolean)
    Me.tableUndupParticipation = CType(MyBase.Tables("UndupParticipation"), UndupParticipationDataTable)
    If (initTable = True) Then
      If (Not (Me.tableUndupParticipation) Is Nothing) Then
        Me.tableUndupParticipation.InitVars()
      End If
    End If
  End Sub

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Private Sub InitClass()
    Me.DataSetName = "dsUnduplicatedParticipantReportData"
    Me.Prefix = ""
    Me.Namespace = "http://tempuri.org/dsUnduplicatedParticipantReportData.xsd"
    Me.EnforceConstraints = True
    Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    Me.tableUndupParticipation = New UndupParticipationDataTable()
    MyBase.Tables.Add(Me.tableUndupParticipation)
  End Sub

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Private Function ShouldSerializeUndupParticipation() As Boolean
    Return False
  End Function

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
    If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
      Me.InitVars()
    End If
  End Sub

  <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
  Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
    Dim ds As dsUnduplicatedParticipantReportData = New dsUnduplicatedParticipantReportData()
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
          schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
          s2.SetLength(0)
          schema.Write(s2)
          If (s1.Length = s2.Length) Then
            s1.Position = 0
            s2.Position = 0

            Do While ((s1.Position <> s1.Length) _
                      AndAlso (s1.ReadByte = s2.ReadByte))


            Loop
            If (s1.Position = s1.Length) Then
              Return type
            End If
          End If

        Loop
      Finally
        If (Not (s1) Is Nothing) Then
          s1.Close()
        End If
        If (Not (s2) Is Nothing) Then
          s2.Close()
        End If
      End Try
    End If
    xs.Add(dsSchema)
    Return type
  End Function

  Public Delegate Sub UndupParticipationRowChangeEventHandler(ByVal sender As Object, ByVal e As UndupParticipationRowChangeEvent)

  <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
  Public Class UndupParticipationRow
    Inherits Global.System.Data.DataRow

    Private tableUndupParticipation As UndupParticipationDataTable

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
      MyBase.New(rb)
      Me.tableUndupParticipation = CType(Me.Table, UndupParticipationDataTable)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property GranteeID() As String
      Get
        If Me.IsGranteeIDNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.GranteeIDColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.GranteeIDColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property GranteeName() As String
      Get
        If Me.IsGranteeNameNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.GranteeNameColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.GranteeNameColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property AgencyID() As String
      Get
        If Me.IsAgencyIDNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.AgencyIDColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.AgencyIDColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property AgencyName() As String
      Get
        If Me.IsAgencyNameNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.AgencyNameColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.AgencyNameColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property ServiceSiteID() As String
      Get
        If Me.IsServiceSiteIDNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.ServiceSiteIDColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.ServiceSiteIDColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property ServiceSiteName() As String
      Get
        If Me.IsServiceSiteNameNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.ServiceSiteNameColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.ServiceSiteNameColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property WICStatusDesc() As String
      Get
        If Me.IsWICStatusDescNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.WICStatusDescColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.WICStatusDescColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property RaceEthnicityCd() As String
      Get
        If Me.IsRaceEthnicityCdNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.RaceEthnicityCdColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.RaceEthnicityCdColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property EthnicityCd() As String
      Get
        If Me.IsEthnicityCdNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.EthnicityCdColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.EthnicityCdColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property EthnicityDesc() As String
      Get
        If Me.IsEthnicityDescNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.EthnicityDescColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.EthnicityDescColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property RaceCd() As String
      Get
        If Me.IsRaceCdNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.RaceCdColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.RaceCdColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property RaceDesc() As String
      Get
        If Me.IsRaceDescNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.RaceDescColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.RaceDescColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property SortGroup() As Single
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.SortGroupColumn), Single)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'SortGroup' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Single)
        Me(Me.tableUndupParticipation.SortGroupColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumPartJanuary() As Integer
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.NumPartJanuaryColumn), Integer)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumPartJanuary' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Integer)
        Me(Me.tableUndupParticipation.NumPartJanuaryColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumPartFebruary() As Integer
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.NumPartFebruaryColumn), Integer)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumPartFebruary' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Integer)
        Me(Me.tableUndupParticipation.NumPartFebruaryColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumPartMarch() As Integer
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.NumPartMarchColumn), Integer)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumPartMarch' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Integer)
        Me(Me.tableUndupParticipation.NumPartMarchColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumPartApril() As Integer
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.NumPartAprilColumn), Integer)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumPartApril' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Integer)
        Me(Me.tableUndupParticipation.NumPartAprilColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumPartMay() As Integer
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.NumPartMayColumn), Integer)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumPartMay' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Integer)
        Me(Me.tableUndupParticipation.NumPartMayColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumPartJune() As Integer
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.NumPartJuneColumn), Integer)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumPartJune' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Integer)
        Me(Me.tableUndupParticipation.NumPartJuneColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumPartJuly() As Integer
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.NumPartJulyColumn), Integer)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumPartJuly' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Integer)
        Me(Me.tableUndupParticipation.NumPartJulyColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumPartAugust() As Integer
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.NumPartAugustColumn), Integer)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumPartAugust' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Integer)
        Me(Me.tableUndupParticipation.NumPartAugustColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumPartSeptember() As Integer
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.NumPartSeptemberColumn), Integer)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumPartSeptember' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Integer)
        Me(Me.tableUndupParticipation.NumPartSeptemberColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumPartOctober() As Integer
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.NumPartOctoberColumn), Integer)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumPartOctober' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Integer)
        Me(Me.tableUndupParticipation.NumPartOctoberColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumPartNovember() As Integer
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.NumPartNovemberColumn), Integer)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumPartNovember' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Integer)
        Me(Me.tableUndupParticipation.NumPartNovemberColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumPartDecember() As Integer
      Get
        Try
          Return CType(Me(Me.tableUndupParticipation.NumPartDecemberColumn), Integer)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumPartDecember' in table 'UndupParticipation' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As Integer)
        Me(Me.tableUndupParticipation.NumPartDecemberColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property DataSource() As String
      Get
        If Me.IsDataSourceNull Then Return String.Empty
        Return CType(Me(Me.tableUndupParticipation.DataSourceColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableUndupParticipation.DataSourceColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsGranteeIDNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.GranteeIDColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetGranteeIDNull()
      Me(Me.tableUndupParticipation.GranteeIDColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsGranteeNameNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.GranteeNameColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetGranteeNameNull()
      Me(Me.tableUndupParticipation.GranteeNameColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsAgencyIDNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.AgencyIDColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetAgencyIDNull()
      Me(Me.tableUndupParticipation.AgencyIDColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsAgencyNameNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.AgencyNameColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetAgencyNameNull()
      Me(Me.tableUndupParticipation.AgencyNameColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsServiceSiteIDNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.ServiceSiteIDColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetServiceSiteIDNull()
      Me(Me.tableUndupParticipation.ServiceSiteIDColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsServiceSiteNameNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.ServiceSiteNameColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetServiceSiteNameNull()
      Me(Me.tableUndupParticipation.ServiceSiteNameColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsWICStatusDescNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.WICStatusDescColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetWICStatusDescNull()
      Me(Me.tableUndupParticipation.WICStatusDescColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsRaceEthnicityCdNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.RaceEthnicityCdColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetRaceEthnicityCdNull()
      Me(Me.tableUndupParticipation.RaceEthnicityCdColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsEthnicityCdNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.EthnicityCdColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetEthnicityCdNull()
      Me(Me.tableUndupParticipation.EthnicityCdColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsEthnicityDescNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.EthnicityDescColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetEthnicityDescNull()
      Me(Me.tableUndupParticipation.EthnicityDescColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsRaceCdNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.RaceCdColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetRaceCdNull()
      Me(Me.tableUndupParticipation.RaceCdColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsRaceDescNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.RaceDescColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetRaceDescNull()
      Me(Me.tableUndupParticipation.RaceDescColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsSortGroupNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.SortGroupColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetSortGroupNull()
      Me(Me.tableUndupParticipation.SortGroupColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsNumPartJanuaryNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.NumPartJanuaryColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetNumPartJanuaryNull()
      Me(Me.tableUndupParticipation.NumPartJanuaryColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsNumPartFebruaryNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.NumPartFebruaryColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetNumPartFebruaryNull()
      Me(Me.tableUndupParticipation.NumPartFebruaryColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsNumPartMarchNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.NumPartMarchColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetNumPartMarchNull()
      Me(Me.tableUndupParticipation.NumPartMarchColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsNumPartAprilNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.NumPartAprilColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetNumPartAprilNull()
      Me(Me.tableUndupParticipation.NumPartAprilColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsNumPartMayNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.NumPartMayColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetNumPartMayNull()
      Me(Me.tableUndupParticipation.NumPartMayColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsNumPartJuneNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.NumPartJuneColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetNumPartJuneNull()
      Me(Me.tableUndupParticipation.NumPartJuneColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsNumPartJulyNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.NumPartJulyColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetNumPartJulyNull()
      Me(Me.tableUndupParticipation.NumPartJulyColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsNumPartAugustNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.NumPartAugustColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetNumPartAugustNull()
      Me(Me.tableUndupParticipation.NumPartAugustColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsNumPartSeptemberNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.NumPartSeptemberColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetNumPartSeptemberNull()
      Me(Me.tableUndupParticipation.NumPartSeptemberColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsNumPartOctoberNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.NumPartOctoberColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetNumPartOctoberNull()
      Me(Me.tableUndupParticipation.NumPartOctoberColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsNumPartNovemberNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.NumPartNovemberColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetNumPartNovemberNull()
      Me(Me.tableUndupParticipation.NumPartNovemberColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsNumPartDecemberNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.NumPartDecemberColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetNumPartDecemberNull()
      Me(Me.tableUndupParticipation.NumPartDecemberColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsDataSourceNull() As Boolean
      Return Me.IsNull(Me.tableUndupParticipation.DataSourceColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetDataSourceNull()
      Me(Me.tableUndupParticipation.DataSourceColumn) = Global.System.Convert.DBNull
    End Sub
  End Class

  <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
  Public Class UndupParticipationRowChangeEvent
    Inherits Global.System.EventArgs

    Private eventRow As UndupParticipationRow

    Private eventAction As Global.System.Data.DataRowAction

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New(ByVal row As UndupParticipationRow, ByVal action As Global.System.Data.DataRowAction)
      MyBase.New()
      Me.eventRow = row
      Me.eventAction = action
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property Row() As UndupParticipationRow
      Get
        Return Me.eventRow
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property Action() As Global.System.Data.DataRowAction
      Get
        Return Me.eventAction
      End Get
    End Property
  End Class

  <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
   Global.System.Serializable(), _
   Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
  Public Class UndupParticipationDataTable
    Inherits Global.System.Data.TypedTableBase(Of UndupParticipationRow)

    Private columnGranteeID As Global.System.Data.DataColumn

    Private columnGranteeName As Global.System.Data.DataColumn

    Private columnAgencyID As Global.System.Data.DataColumn

    Private columnAgencyName As Global.System.Data.DataColumn

    Private columnServiceSiteID As Global.System.Data.DataColumn

    Private columnServiceSiteName As Global.System.Data.DataColumn

    Private columnWICStatusDesc As Global.System.Data.DataColumn

    Private columnRaceEthnicityCd As Global.System.Data.DataColumn

    Private columnEthnicityCd As Global.System.Data.DataColumn

    Private columnEthnicityDesc As Global.System.Data.DataColumn

    Private columnRaceCd As Global.System.Data.DataColumn

    Private columnRaceDesc As Global.System.Data.DataColumn

    Private columnSortGroup As Global.System.Data.DataColumn

    Private columnNumPartJanuary As Global.System.Data.DataColumn

    Private columnNumPartFebruary As Global.System.Data.DataColumn

    Private columnNumPartMarch As Global.System.Data.DataColumn

    Private columnNumPartApril As Global.System.Data.DataColumn

    Private columnNumPartMay As Global.System.Data.DataColumn

    Private columnNumPartJune As Global.System.Data.DataColumn

    Private columnNumPartJuly As Global.System.Data.DataColumn

    Private columnNumPartAugust As Global.System.Data.DataColumn

    Private columnNumPartSeptember As Global.System.Data.DataColumn

    Private columnNumPartOctober As Global.System.Data.DataColumn

    Private columnNumPartNovember As Global.System.Data.DataColumn

    Private columnNumPartDecember As Global.System.Data.DataColumn

    Private columnDataSource As Global.System.Data.DataColumn

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
      MyBase.New()
      Me.TableName = "UndupParticipation"
      Me.BeginInit()
      Me.InitClass()
      Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub New(ByVal table As Global.System.Data.DataTable)
      MyBase.New()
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

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
      MyBase.New(info, context)
      Me.InitVars()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property GranteeIDColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnGranteeID
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property GranteeNameColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnGranteeName
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property AgencyIDColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnAgencyID
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property AgencyNameColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnAgencyName
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property ServiceSiteIDColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnServiceSiteID
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property ServiceSiteNameColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnServiceSiteName
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property WICStatusDescColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnWICStatusDesc
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property RaceEthnicityCdColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnRaceEthnicityCd
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property EthnicityCdColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnEthnicityCd
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property EthnicityDescColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnEthnicityDesc
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property RaceCdColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnRaceCd
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property RaceDescColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnRaceDesc
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property SortGroupColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnSortGroup
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property NumPartJanuaryColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumPartJanuary
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property NumPartFebruaryColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumPartFebruary
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property NumPartMarchColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumPartMarch
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property NumPartAprilColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumPartApril
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property NumPartMayColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumPartMay
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property NumPartJuneColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumPartJune
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property NumPartJulyColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumPartJuly
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property NumPartAugustColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumPartAugust
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property NumPartSeptemberColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumPartSeptember
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property NumPartOctoberColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumPartOctober
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property NumPartNovemberColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumPartNovember
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property NumPartDecemberColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnNumPartDecember
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public ReadOnly Property DataSourceColumn() As Global.System.Data.DataColumn
      Get
        Return Me.columnDataSource
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
    Global.System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Count() As Integer
      Get
        Return Me.Rows.Count
      End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Default ReadOnly Property Item(ByVal index As Integer) As UndupParticipationRow
      Get
        Return CType(Me.Rows(index), UndupParticipationRow)
      End Get
    End Property

    Public Event UndupParticipationRowChanging As UndupParticipationRowChangeEventHandler

    Public Event UndupParticipationRowChanged As UndupParticipationRowChangeEventHandler

    Public Event UndupParticipationRowDeleting As UndupParticipationRowChangeEventHandler

    Public Event UndupParticipationRowDeleted As UndupParticipationRowChangeEventHandler

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overloads Sub AddUndupParticipationRow(ByVal row As UndupParticipationRow)
      Me.Rows.Add(row)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overloads Function AddUndupParticipationRow(ByVal GranteeID As String, _
                        ByVal GranteeName As String, _
                        ByVal AgencyID As String, _
                        ByVal AgencyName As String, _
                        ByVal ServiceSiteID As String, _
                        ByVal ServiceSiteName As String, _
                        ByVal WICStatusDesc As String, _
                        ByVal RaceEthnicityCd As String, _
                        ByVal EthnicityCd As String, _
                        ByVal EthnicityDesc As String, _
                        ByVal RaceCd As String, _
                        ByVal RaceDesc As String, _
                        ByVal SortGroup As Single, _
                        ByVal NumPartJanuary As Integer, _
                        ByVal NumPartFebruary As Integer, _
                        ByVal NumPartMarch As Integer, _
                        ByVal NumPartApril As Integer, _
                        ByVal NumPartMay As Integer, _
                        ByVal NumPartJune As Integer, _
                        ByVal NumPartJuly As Integer, _
                        ByVal NumPartAugust As Integer, _
                        ByVal NumPartSeptember As Integer, _
                        ByVal NumPartOctober As Integer, _
                        ByVal NumPartNovember As Integer, _
                        ByVal NumPartDecember As Integer, _
                        ByVal DataSource As String) As UndupParticipationRow
      Dim rowUndupParticipationRow As UndupParticipationRow = CType(Me.NewRow, UndupParticipationRow)
      Dim columnValuesArray() As Object = New Object() {GranteeID, GranteeName, AgencyID, AgencyName, ServiceSiteID, ServiceSiteName, WICStatusDesc, RaceEthnicityCd, EthnicityCd, EthnicityDesc, RaceCd, RaceDesc, SortGroup, NumPartJanuary, NumPartFebruary, NumPartMarch, NumPartApril, NumPartMay, NumPartJune, NumPartJuly, NumPartAugust, NumPartSeptember, NumPartOctober, NumPartNovember, NumPartDecember, DataSource}
      rowUndupParticipationRow.ItemArray = columnValuesArray
      Me.Rows.Add(rowUndupParticipationRow)
      Return rowUndupParticipationRow
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataTable
      Dim cln As UndupParticipationDataTable = CType(MyBase.Clone, UndupParticipationDataTable)
      cln.InitVars()
      Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
      Return New UndupParticipationDataTable()
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub InitVars()
      Me.columnGranteeID = MyBase.Columns("GranteeID")
      Me.columnGranteeName = MyBase.Columns("GranteeName")
      Me.columnAgencyID = MyBase.Columns("AgencyID")
      Me.columnAgencyName = MyBase.Columns("AgencyName")
      Me.columnServiceSiteID = MyBase.Columns("ServiceSiteID")
      Me.columnServiceSiteName = MyBase.Columns("ServiceSiteName")
      Me.columnWICStatusDesc = MyBase.Columns("WICStatusDesc")
      Me.columnRaceEthnicityCd = MyBase.Columns("RaceEthnicityCd")
      Me.columnEthnicityCd = MyBase.Columns("EthnicityCd")
      Me.columnEthnicityDesc = MyBase.Columns("EthnicityDesc")
      Me.columnRaceCd = MyBase.Columns("RaceCd")
      Me.columnRaceDesc = MyBase.Columns("RaceDesc")
      Me.columnSortGroup = MyBase.Columns("SortGroup")
      Me.columnNumPartJanuary = MyBase.Columns("NumPartJanuary")
      Me.columnNumPartFebruary = MyBase.Columns("NumPartFebruary")
      Me.columnNumPartMarch = MyBase.Columns("NumPartMarch")
      Me.columnNumPartApril = MyBase.Columns("NumPartApril")
      Me.columnNumPartMay = MyBase.Columns("NumPartMay")
      Me.columnNumPartJune = MyBase.Columns("NumPartJune")
      Me.columnNumPartJuly = MyBase.Columns("NumPartJuly")
      Me.columnNumPartAugust = MyBase.Columns("NumPartAugust")
      Me.columnNumPartSeptember = MyBase.Columns("NumPartSeptember")
      Me.columnNumPartOctober = MyBase.Columns("NumPartOctober")
      Me.columnNumPartNovember = MyBase.Columns("NumPartNovember")
      Me.columnNumPartDecember = MyBase.Columns("NumPartDecember")
      Me.columnDataSource = MyBase.Columns("DataSource")
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
      Me.columnGranteeID = New Global.System.Data.DataColumn("GranteeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnGranteeID)
      Me.columnGranteeName = New Global.System.Data.DataColumn("GranteeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnGranteeName)
      Me.columnAgencyID = New Global.System.Data.DataColumn("AgencyID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnAgencyID)
      Me.columnAgencyName = New Global.System.Data.DataColumn("AgencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnAgencyName)
      Me.columnServiceSiteID = New Global.System.Data.DataColumn("ServiceSiteID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnServiceSiteID)
      Me.columnServiceSiteName = New Global.System.Data.DataColumn("ServiceSiteName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnServiceSiteName)
      Me.columnWICStatusDesc = New Global.System.Data.DataColumn("WICStatusDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnWICStatusDesc)
      Me.columnRaceEthnicityCd = New Global.System.Data.DataColumn("RaceEthnicityCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnRaceEthnicityCd)
      Me.columnEthnicityCd = New Global.System.Data.DataColumn("EthnicityCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnEthnicityCd)
      Me.columnEthnicityDesc = New Global.System.Data.DataColumn("EthnicityDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnEthnicityDesc)
      Me.columnRaceCd = New Global.System.Data.DataColumn("RaceCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnRaceCd)
      Me.columnRaceDesc = New Global.System.Data.DataColumn("RaceDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnRaceDesc)
      Me.columnSortGroup = New Global.System.Data.DataColumn("SortGroup", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnSortGroup)
      Me.columnNumPartJanuary = New Global.System.Data.DataColumn("NumPartJanuary", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumPartJanuary)
      Me.columnNumPartFebruary = New Global.System.Data.DataColumn("NumPartFebruary", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumPartFebruary)
      Me.columnNumPartMarch = New Global.System.Data.DataColumn("NumPartMarch", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumPartMarch)
      Me.columnNumPartApril = New Global.System.Data.DataColumn("NumPartApril", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumPartApril)
      Me.columnNumPartMay = New Global.System.Data.DataColumn("NumPartMay", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumPartMay)
      Me.columnNumPartJune = New Global.System.Data.DataColumn("NumPartJune", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumPartJune)
      Me.columnNumPartJuly = New Global.System.Data.DataColumn("NumPartJuly", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumPartJuly)
      Me.columnNumPartAugust = New Global.System.Data.DataColumn("NumPartAugust", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumPartAugust)
      Me.columnNumPartSeptember = New Global.System.Data.DataColumn("NumPartSeptember", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumPartSeptember)
      Me.columnNumPartOctober = New Global.System.Data.DataColumn("NumPartOctober", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumPartOctober)
      Me.columnNumPartNovember = New Global.System.Data.DataColumn("NumPartNovember", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumPartNovember)
      Me.columnNumPartDecember = New Global.System.Data.DataColumn("NumPartDecember", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnNumPartDecember)
      Me.columnDataSource = New Global.System.Data.DataColumn("DataSource", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnDataSource)
      Me.columnGranteeID.DefaultValue = CType("", String)
      Me.columnSortGroup.DefaultValue = CType(0, Single)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function NewUndupParticipationRow() As UndupParticipationRow
      Return CType(Me.NewRow, UndupParticipationRow)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
      Return New UndupParticipationRow(builder)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetRowType() As Global.System.Type
      Return GetType(UndupParticipationRow)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowChanged(e)
      If (Not (Me.UndupParticipationRowChangedEvent) Is Nothing) Then
        RaiseEvent UndupParticipationRowChanged(Me, New UndupParticipationRowChangeEvent(CType(e.Row, UndupParticipationRow), e.Action))
      End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowChanging(e)
      If (Not (Me.UndupParticipationRowChangingEvent) Is Nothing) Then
        RaiseEvent UndupParticipationRowChanging(Me, New UndupParticipationRowChangeEvent(CType(e.Row, UndupParticipationRow), e.Action))
      End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowDeleted(e)
      If (Not (Me.UndupParticipationRowDeletedEvent) Is Nothing) Then
        RaiseEvent UndupParticipationRowDeleted(Me, New UndupParticipationRowChangeEvent(CType(e.Row, UndupParticipationRow), e.Action))
      End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowDeleting(e)
      If (Not (Me.UndupParticipationRowDeletingEvent) Is Nothing) Then
        RaiseEvent UndupParticipationRowDeleting(Me, New UndupParticipationRowChangeEvent(CType(e.Row, UndupParticipationRow), e.Action))
      End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub RemoveUndupParticipationRow(ByVal row As UndupParticipationRow)
      Me.Rows.Remove(row)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
      Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
      Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
      Dim ds As dsUnduplicatedParticipantReportData = New dsUnduplicatedParticipantReportData()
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
      attribute2.FixedValue = "UndupParticipationDataTable"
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
            schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
            s2.SetLength(0)
            schema.Write(s2)
            If (s1.Length = s2.Length) Then
              s1.Position = 0
              s2.Position = 0

              Do While ((s1.Position <> s1.Length) _
                        AndAlso (s1.ReadByte = s2.ReadByte))


              Loop
              If (s1.Position = s1.Length) Then
                Return type
              End If
            End If

          Loop
        Finally
          If (Not (s1) Is Nothing) Then
            s1.Close()
          End If
          If (Not (s2) Is Nothing) Then
            s2.Close()
          End If
        End Try
      End If
      xs.Add(dsSchema)
      Return type
    End Function
  End Class

  Public Class UnduplicatedParticipantReportDataDataTable

  End Class

End Class
