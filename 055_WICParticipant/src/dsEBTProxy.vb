'''<summary>
'''Typed data set of a household's EBT proxies (dbo.EbtProxyData, as handed out by GetProxyData): one
'''EBTProxyData row per participant and proxy sequence number, with the proxy's date of birth and household.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEBTProxy")> _
Public Class dsEBTProxy
    Inherits Global.System.Data.DataSet

    Private tableEBTProxyData As EBTProxyDataDataTable

    ''' <summary>
    ''' Builds the set with its single EBTProxyData table inside BeginInit/EndInit. Because
    ''' EnforceConstraints is True, the table's unique key on StateWicID and ProxySeqNumber is
    ''' checked whenever rows are added or merged.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.DataSetName = "dsEBTProxy"
        Me.Prefix = ""
        Me.EnforceConstraints = True
        Me.tableEBTProxyData = New EBTProxyDataDataTable()
        MyBase.Tables.Add(Me.tableEBTProxyData)
        Me.EndInit()
    End Sub

    Public ReadOnly Property EBTProxyData() As EBTProxyDataDataTable
        Get
            Return Me.tableEBTProxyData
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies the schema only, not the rows. The field is then looked up again by
    ''' table name, so the EBTProxyData property returns the table the clone actually holds.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsEBTProxy = CType(MyBase.Clone(), dsEBTProxy)
        cln.tableEBTProxyData = CType(cln.Tables("EBTProxyData"), EBTProxyDataDataTable)
        Return cln
    End Function

    '''<summary>
    '''The EBTProxyData table, keyed by StateWicID and ProxySeqNumber.
    '''</summary>
    <Global.System.Serializable()> _
    Public Class EBTProxyDataDataTable
        Inherits Global.System.Data.TypedTableBase(Of EBTProxyDataRow)

        ''' <summary>
        ''' Column references are cached so the row properties can index by DataColumn instead of
        ''' looking up names. InitVars refreshes them after a table clone.
        ''' </summary>
        Private columnStateWicID As Global.System.Data.DataColumn
        Private columnProxySeqNumber As Global.System.Data.DataColumn
        Private columnDOB As Global.System.Data.DataColumn
        Private columnHouseholdId As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "EBTProxyData"
            Me.BeginInit()
            Me.columnStateWicID = New Global.System.Data.DataColumn("StateWicID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWicID)
            Me.columnProxySeqNumber = New Global.System.Data.DataColumn("ProxySeqNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProxySeqNumber)
            Me.columnDOB = New Global.System.Data.DataColumn("DOB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOB)
            Me.columnHouseholdId = New Global.System.Data.DataColumn("HouseholdId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdId)
            ' The True argument makes StateWicID plus ProxySeqNumber the table's PrimaryKey, which
            ' FindByStateWicIDProxySeqNumber relies on. For example, adding a second row with
            ' StateWicID "A" and ProxySeqNumber "1" throws ConstraintException. Both keys are
            ' strings, so "01" and "1" count as different rows.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnStateWicID, Me.columnProxySeqNumber}, True))
            ' Only the two key columns are required. DOB and HouseholdId may hold DBNull, which is
            ' why their row getters guard against it.
            Me.columnStateWicID.AllowDBNull = False
            Me.columnProxySeqNumber.AllowDBNull = False
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Re-binds the cached column fields by name. Clone calls it because a cloned table gets
        ''' new DataColumn objects, and the old fields would still point at the source table's
        ''' columns.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnStateWicID = MyBase.Columns("StateWicID")
            Me.columnProxySeqNumber = MyBase.Columns("ProxySeqNumber")
            Me.columnDOB = MyBase.Columns("DOB")
            Me.columnHouseholdId = MyBase.Columns("HouseholdId")
        End Sub

        Public ReadOnly Property StateWicIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWicID
            End Get
        End Property

        Public ReadOnly Property ProxySeqNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProxySeqNumber
            End Get
        End Property

        Public ReadOnly Property DOBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOB
            End Get
        End Property

        Public ReadOnly Property HouseholdIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdId
            End Get
        End Property

        ''' <summary>
        ''' Positional access into Rows. An index outside 0 to Count-1 throws rather than returning
        ''' Nothing.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As EBTProxyDataRow
            Get
                Return CType(Me.Rows(index), EBTProxyDataRow)
            End Get
        End Property

        ''' <summary>
        ''' The new row is built through NewRowFromBuilder, so it is already typed, but it stays
        ''' detached until it is passed to AddEBTProxyDataRow.
        ''' </summary>
        Public Function NewEBTProxyDataRow() As EBTProxyDataRow
            Return CType(Me.NewRow(), EBTProxyDataRow)
        End Function

        ''' <summary>
        ''' Adding the row is where the key uniqueness and the non-null rules on StateWicID and
        ''' ProxySeqNumber are enforced.
        ''' </summary>
        Public Sub AddEBTProxyDataRow(ByVal row As EBTProxyDataRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values must be given in key-column order, StateWicID first. If no row matches, Rows.Find
        ''' returns Nothing and so does this function.
        ''' </summary>
        Public Function FindByStateWicIDProxySeqNumber(ByVal StateWicID As String, ByVal ProxySeqNumber As String) As EBTProxyDataRow
            Return CType(Me.Rows.Find(New Object() {StateWicID, ProxySeqNumber}), EBTProxyDataRow)
        End Function

        ''' <summary>
        ''' Copies structure without rows, then calls InitVars so the clone's typed column
        ''' properties refer to its own columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EBTProxyDataDataTable = CType(MyBase.Clone(), EBTProxyDataDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The DataTable cloning machinery uses this to create an instance of the typed table
        ''' rather than a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EBTProxyDataDataTable()
        End Function

        ''' <summary>
        ''' Every row the table creates, including rows loaded by Fill or ReadXml, comes through
        ''' here, which is what makes casts to EBTProxyDataRow valid.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EBTProxyDataRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EBTProxyDataRow)
        End Function
    End Class

    '''<summary>
    '''One proxy of a participant.
    '''</summary>
    Public Class EBTProxyDataRow
        Inherits Global.System.Data.DataRow

        Private tableEBTProxyData As EBTProxyDataDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning typed table so each property can reach its DataColumn directly.
            Me.tableEBTProxyData = CType(Me.Table, EBTProxyDataDataTable)
        End Sub

        Public Property StateWicID() As String
            Get
                Return CType(Me(Me.tableEBTProxyData.StateWicIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTProxyData.StateWicIDColumn) = value
            End Set
        End Property

        Public Property ProxySeqNumber() As String
            Get
                Return CType(Me(Me.tableEBTProxyData.ProxySeqNumberColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTProxyData.ProxySeqNumberColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A DBNull DOB fails the Date cast, and the failure is rethrown as StrongTypingException.
        ''' Callers should check IsDOBNull before reading.
        ''' </summary>
        Public Property DOB() As Date
            Get
                Try
                    Return CType(Me(Me.tableEBTProxyData.DOBColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DOB' in table 'EBTProxyData' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableEBTProxyData.DOBColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' HouseholdId is nullable, so reading it when it holds DBNull throws StrongTypingException
        ''' instead of returning Nothing.
        ''' </summary>
        Public Property HouseholdId() As String
            Get
                Try
                    Return CType(Me(Me.tableEBTProxyData.HouseholdIdColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdId' in table 'EBTProxyData' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableEBTProxyData.HouseholdIdColumn) = value
            End Set
        End Property

        Public Function IsDOBNull() As Boolean
            Return Me.IsNull(Me.tableEBTProxyData.DOBColumn)
        End Function
    End Class

End Class
