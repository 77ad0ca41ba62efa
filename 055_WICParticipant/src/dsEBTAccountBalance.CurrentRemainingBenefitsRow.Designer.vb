Partial Public Class dsEBTAccountBalance
  Inherits Global.System.Data.DataSet

  Partial Public Class CurrentRemainingBenefits_DirectShipDataTable
    Inherits Global.System.Data.TypedTableBase(Of CurrentRemainingBenefits_DirectShipRow)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Event CurrentRemainingBenefits_DirectShipRowChanging As CurrentRemainingBenefits_DirectShipRowChangeEventHandler

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Event CurrentRemainingBenefits_DirectShipRowChanged As CurrentRemainingBenefits_DirectShipRowChangeEventHandler

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Event CurrentRemainingBenefits_DirectShipRowDeleting As CurrentRemainingBenefits_DirectShipRowChangeEventHandler

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Event CurrentRemainingBenefits_DirectShipRowDeleted As CurrentRemainingBenefits_DirectShipRowChangeEventHandler

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
      Return New CurrentRemainingBenefits_DirectShipDataTable
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub InitVars()
      Me.columnIssuanceNumber = MyBase.Columns("IssuanceNumber")
      Me.columnCatSubcat = MyBase.Columns("CatSubcat")
      Me.columnAvailQuantity = MyBase.Columns("AvailQuantity")
      Me.columnDistributionItemId = MyBase.Columns("DistributionItemId")
      Me.columnFoodInstrumentId = MyBase.Columns("FoodInstrumentId")
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
      Me.columnIssuanceNumber = New Global.System.Data.DataColumn("IssuanceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnIssuanceNumber)
      Me.columnCatSubcat = New Global.System.Data.DataColumn("CatSubcat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnCatSubcat)
      Me.columnAvailQuantity = New Global.System.Data.DataColumn("AvailQuantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnAvailQuantity)
      Me.columnDistributionItemId = New Global.System.Data.DataColumn("DistributionItemId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnDistributionItemId)
      Me.columnFoodInstrumentId = New Global.System.Data.DataColumn("FoodInstrumentId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
      MyBase.Columns.Add(Me.columnFoodInstrumentId)
      Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIssuanceNumber, Me.columnCatSubcat, Me.columnFoodInstrumentId}, True))
      Me.columnIssuanceNumber.AllowDBNull = False
      Me.columnCatSubcat.AllowDBNull = False
      Me.columnFoodInstrumentId.AllowDBNull = False
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function NewCurrentRemainingBenefits_DirectShipRow() As CurrentRemainingBenefits_DirectShipRow
      Return CType(Me.NewRow, CurrentRemainingBenefits_DirectShipRow)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
      Return New CurrentRemainingBenefits_DirectShipRow(builder)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetRowType() As Global.System.Type
      Return GetType(CurrentRemainingBenefits_DirectShipRow)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowChanged(e)
      RaiseEvent CurrentRemainingBenefits_DirectShipRowChanged(Me, New CurrentRemainingBenefits_DirectShipRowChangeEvent(CType(e.Row, CurrentRemainingBenefits_DirectShipRow), e.Action))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowChanging(e)
      RaiseEvent CurrentRemainingBenefits_DirectShipRowChanging(Me, New CurrentRemainingBenefits_DirectShipRowChangeEvent(CType(e.Row, CurrentRemainingBenefits_DirectShipRow), e.Action))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowDeleted(e)
      RaiseEvent CurrentRemainingBenefits_DirectShipRowDeleted(Me, New CurrentRemainingBenefits_DirectShipRowChangeEvent(CType(e.Row, CurrentRemainingBenefits_DirectShipRow), e.Action))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
      MyBase.OnRowDeleting(e)
      RaiseEvent CurrentRemainingBenefits_DirectShipRowDeleting(Me, New CurrentRemainingBenefits_DirectShipRowChangeEvent(CType(e.Row, CurrentRemainingBenefits_DirectShipRow), e.Action))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub RemoveCurrentRemainingBenefits_DirectShipRow(ByVal row As CurrentRemainingBenefits_DirectShipRow)
      Me.Rows.Remove(row)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
      Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
      Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
      Dim ds As dsEBTAccountBalance = New dsEBTAccountBalance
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
      attribute2.FixedValue = "CurrentRemainingBenefits_DirectShipDataTable"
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

  '''<summary>
  '''Represents strongly named DataRow class.
  '''</summary>
  <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
  Public Class ParametersRow
    Inherits Global.System.Data.DataRow

    Private tableParameters As ParametersDataTable

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
      MyBase.New(rb)
      Me.tableParameters = CType(Me.Table, ParametersDataTable)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property RecipientNumber() As String
      Get
        Try
          Return CType(Me(Me.tableParameters.RecipientNumberColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'RecipientNumber' in table 'Parameters' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableParameters.RecipientNumberColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property IssuanceNumber() As String
      Get
        Try
          Return CType(Me(Me.tableParameters.IssuanceNumberColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'IssuanceNumber' in table 'Parameters' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableParameters.IssuanceNumberColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property CatSubcat() As String
      Get
        Try
          Return CType(Me(Me.tableParameters.CatSubcatColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'CatSubcat' in table 'Parameters' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableParameters.CatSubcatColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property AvailQuantity() As String
      Get
        Try
          Return CType(Me(Me.tableParameters.AvailQuantityColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'AvailQuantity' in table 'Parameters' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableParameters.AvailQuantityColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsRecipientNumberNull() As Boolean
      Return Me.IsNull(Me.tableParameters.RecipientNumberColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetRecipientNumberNull()
      Me(Me.tableParameters.RecipientNumberColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsIssuanceNumberNull() As Boolean
      Return Me.IsNull(Me.tableParameters.IssuanceNumberColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetIssuanceNumberNull()
      Me(Me.tableParameters.IssuanceNumberColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsCatSubcatNull() As Boolean
      Return Me.IsNull(Me.tableParameters.CatSubcatColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetCatSubcatNull()
      Me(Me.tableParameters.CatSubcatColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsAvailQuantityNull() As Boolean
      Return Me.IsNull(Me.tableParameters.AvailQuantityColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetAvailQuantityNull()
      Me(Me.tableParameters.AvailQuantityColumn) = Global.System.Convert.DBNull
    End Sub
  End Class

  '''<summary>
  '''Represents strongly named DataRow class.
  '''</summary>
  <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
  Public Class CurrentRemainingBenefitsRow
    Inherits Global.System.Data.DataRow

    Private tableCurrentRemainingBenefits As CurrentRemainingBenefitsDataTable

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
      MyBase.New(rb)
      Me.tableCurrentRemainingBenefits = CType(Me.Table, CurrentRemainingBenefitsDataTable)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property IssuanceNumber() As String
      Get
        Return CType(Me(Me.tableCurrentRemainingBenefits.IssuanceNumberColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentRemainingBenefits.IssuanceNumberColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property CatSubcat() As String
      Get
        Return CType(Me(Me.tableCurrentRemainingBenefits.CatSubcatColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentRemainingBenefits.CatSubcatColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property AvailQuantity() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentRemainingBenefits.AvailQuantityColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'AvailQuantity' in table 'CurrentRemainingBenefits' is DBNu"& _ 
              "ll.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentRemainingBenefits.AvailQuantityColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property MA_HoldQuantity() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentRemainingBenefits.MA_HoldQuantityColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'MA_HoldQuantity' in table 'CurrentRemainingBenefits' is DBNu"& _ 
              "ll.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentRemainingBenefits.MA_HoldQuantityColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property ACT_HoldQuantity() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentRemainingBenefits.ACT_HoldQuantityColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'ACT_HoldQuantity' in table 'CurrentRemainingBenefits' is DBN"& _ 
              "ull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentRemainingBenefits.ACT_HoldQuantityColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property PendingInd() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentRemainingBenefits.PendingIndColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'PendingInd' in table 'CurrentRemainingBenefits' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentRemainingBenefits.PendingIndColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property DistributionItemId() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentRemainingBenefits.DistributionItemIdColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'DistributionItemId' in table 'CurrentRemainingBenefits' is DB"& _
              "Null.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentRemainingBenefits.DistributionItemIdColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property FoodInstrumentId() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentRemainingBenefits.FoodInstrumentIdColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'FoodInstrumentId' in table 'CurrentRemainingBenefits' is DBNu"& _
              "ll.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentRemainingBenefits.FoodInstrumentIdColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsAvailQuantityNull() As Boolean
      Return Me.IsNull(Me.tableCurrentRemainingBenefits.AvailQuantityColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetAvailQuantityNull()
      Me(Me.tableCurrentRemainingBenefits.AvailQuantityColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsMA_HoldQuantityNull() As Boolean
      Return Me.IsNull(Me.tableCurrentRemainingBenefits.MA_HoldQuantityColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetMA_HoldQuantityNull()
      Me(Me.tableCurrentRemainingBenefits.MA_HoldQuantityColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsACT_HoldQuantityNull() As Boolean
      Return Me.IsNull(Me.tableCurrentRemainingBenefits.ACT_HoldQuantityColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetACT_HoldQuantityNull()
      Me(Me.tableCurrentRemainingBenefits.ACT_HoldQuantityColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsPendingIndNull() As Boolean
      Return Me.IsNull(Me.tableCurrentRemainingBenefits.PendingIndColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetPendingIndNull()
      Me(Me.tableCurrentRemainingBenefits.PendingIndColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsDistributionItemIdNull() As Boolean
      Return Me.IsNull(Me.tableCurrentRemainingBenefits.DistributionItemIdColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetDistributionItemIdNull()
      Me(Me.tableCurrentRemainingBenefits.DistributionItemIdColumn) = Global.System.Convert.DBNull
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsFoodInstrumentIdNull() As Boolean
      Return Me.IsNull(Me.tableCurrentRemainingBenefits.FoodInstrumentIdColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetFoodInstrumentIdNull()
      Me(Me.tableCurrentRemainingBenefits.FoodInstrumentIdColumn) = Global.System.Convert.DBNull
    End Sub
  End Class

  '''<summary>
  '''Represents strongly named DataRow class.
  '''</summary>
  <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
  Partial Public Class CurrentIssuanceRow
    Inherits Global.System.Data.DataRow

    Private tableCurrentIssuance As CurrentIssuanceDataTable

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
      MyBase.New(rb)
      Me.tableCurrentIssuance = CType(Me.Table, CurrentIssuanceDataTable)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property PK_Category() As String
      Get
        Return CType(Me(Me.tableCurrentIssuance.PK_CategoryColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentIssuance.PK_CategoryColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property PK_SubCategory() As String
      Get
        Return CType(Me(Me.tableCurrentIssuance.PK_SubCategoryColumn), String)
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentIssuance.PK_SubCategoryColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property Food() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentIssuance.FoodColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'Food' in table 'CurrentIssuance' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentIssuance.FoodColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property Issued() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentIssuance.IssuedColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'Issued' in table 'CurrentIssuance' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentIssuance.IssuedColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property Remaining() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentIssuance.RemainingColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'Remaining' in table 'CurrentIssuance' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentIssuance.RemainingColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property Returned() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentIssuance.ReturnedColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'Returned' in table 'CurrentIssuance' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentIssuance.ReturnedColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property UOM() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentIssuance.UOMColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'UOM' in table 'CurrentIssuance' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentIssuance.UOMColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property NumParticipants() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentIssuance.NumParticipantsColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'NumParticipants' in table 'CurrentIssuance' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentIssuance.NumParticipantsColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property DistributionItemId() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentIssuance.DistributionItemIdColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'DistributionItemId' in table 'CurrentIssuance' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentIssuance.DistributionItemIdColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property InitialQuantity() As String
      Get
        Try
          Return CType(Me(Me.tableCurrentIssuance.InitialQuantityColumn), String)
        Catch e As Global.System.InvalidCastException
          Throw New Global.System.Data.StrongTypingException("The value for column 'InitialQuantity' in table 'CurrentIssuance' is DBNull.", e)
        End Try
      End Get
      Set(ByVal value As String)
        Me(Me.tableCurrentIssuance.InitialQuantityColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property DirectShip() As Boolean
      Get
        Return CType(Me(Me.tableCurrentIssuance.DirectShipColumn), Boolean)
      End Get
      Set(ByVal value As Boolean)
        Me(Me.tableCurrentIssuance.DirectShipColumn) = value
      End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Function IsFoodNull() As Boolean
      Return Me.IsNull(Me.tableCurrentIssuance.FoodColumn)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub SetFoodNull()
      Me(Me.tableCurrentIssuance.FoodColumn) = Global.System.Convert.DBNull
    End Sub

  End Class

End Class
