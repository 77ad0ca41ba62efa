' Holds one household's EBT account balance report as a typed DataSet of three tables chained by
' two relations. AccountBalance has one row per household, keyed by HouseholdId. MonthlyBalance
' rows are keyed by BenefitMonth and point back to a household through HouseholdId. Items rows
' point to a month through BenefitMonth and have no key of their own. Rows are filled parent
' first, because each child Add method takes the parent row and copies its key into the new child.
' Every typed row reads and writes its fields through the column objects of the table it belongs
' to.
Namespace Global.WIC.FoodInstruments

''' <summary>
''' Data of the EBT account balance report of one household: the account (AccountBalance: household
''' and cardholder), one MonthlyBalance row for each benefit month (keyed by its last use date, with
''' the valid dates as text) and the remaining Items of each month (subcategory, quantity, category
''' and subcategory code).
''' </summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEBTAccountBalanceRpt")> _
Public Class dsEBTAccountBalanceRpt
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' These tables are created once in the constructor and exposed read-only. The same table
    ''' instances therefore stay in Tables and in the relations for the life of the data set.
    ''' </summary>
    Private tableAccountBalance As AccountBalanceDataTable
    Private tableMonthlyBalance As MonthlyBalanceDataTable
    Private tableItems As ItemsDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsEBTAccountBalanceRpt"
        Me.tableAccountBalance = New AccountBalanceDataTable()
        MyBase.Tables.Add(Me.tableAccountBalance)
        Me.tableMonthlyBalance = New MonthlyBalanceDataTable()
        MyBase.Tables.Add(Me.tableMonthlyBalance)
        Me.tableItems = New ItemsDataTable()
        MyBase.Tables.Add(Me.tableItems)
        ' Both relations use the constructor that also creates constraints. While constraints are
        ' enforced, a MonthlyBalance row whose HouseholdId matches no AccountBalance row is
        ' rejected. The relations need their tables already in Tables, which is why they are added
        ' after the three Add calls.
        Me.Relations.Add(New Global.System.Data.DataRelation("AccountBalance_MonthlyBalance", Me.tableAccountBalance.HouseholdIdColumn, Me.tableMonthlyBalance.HouseholdIdColumn))
        ' Items join their month by BenefitMonth alone. MonthlyBalanceKey makes BenefitMonth
        ' unique across the whole table, so one data set holds each benefit month only once,
        ' whatever the household.
        Me.Relations.Add(New Global.System.Data.DataRelation("MonthlyBalance_Items", Me.tableMonthlyBalance.BenefitMonthColumn, Me.tableItems.BenefitMonthColumn))
    End Sub

    Public ReadOnly Property AccountBalance() As AccountBalanceDataTable
        Get
            Return Me.tableAccountBalance
        End Get
    End Property

    Public ReadOnly Property MonthlyBalance() As MonthlyBalanceDataTable
        Get
            Return Me.tableMonthlyBalance
        End Get
    End Property

    Public ReadOnly Property Items() As ItemsDataTable
        Get
            Return Me.tableItems
        End Get
    End Property

    ''' <summary>
    ''' Returns a fresh instance built by the constructor, with the same three tables and two
    ''' relations but none of this data set's rows.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Return New dsEBTAccountBalanceRpt()
    End Function

    <Global.System.Serializable()> _
    Partial Public Class AccountBalanceDataTable
        Inherits Global.System.Data.TypedTableBase(Of AccountBalanceRow)

        Private columnHouseholdId As Global.System.Data.DataColumn
        Private columnCardholderName As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "AccountBalance"
            Me.columnHouseholdId = New Global.System.Data.DataColumn("HouseholdId", GetType(String))
            Me.columnCardholderName = New Global.System.Data.DataColumn("CardholderName", GetType(String))
            MyBase.Columns.Add(Me.columnHouseholdId)
            MyBase.Columns.Add(Me.columnCardholderName)
            ' Marking the key as primary sets the table's PrimaryKey to HouseholdId, which also
            ' forbids a null HouseholdId. Adding a second row with the same id raises a
            ' ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("AccountBalanceKey", New Global.System.Data.DataColumn() {Me.columnHouseholdId}, True))
        End Sub

        Public ReadOnly Property HouseholdIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdId
            End Get
        End Property

        Public ReadOnly Property CardholderNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCardholderName
            End Get
        End Property

        ''' <summary>
        ''' The cast holds because NewRowFromBuilder makes every row of this table an
        ''' AccountBalanceRow. An index outside 0 to Count - 1 throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As AccountBalanceRow
            Get
                Return CType(Me.Rows(index), AccountBalanceRow)
            End Get
        End Property

        ''' <summary>
        ''' NewRow returns a detached row built through NewRowFromBuilder. It joins the table only
        ''' at Rows.Add, which is where the key constraint is checked.
        ''' </summary>
        Public Overloads Function AddAccountBalanceRow(ByVal HouseholdId As String, ByVal CardholderName As String) As AccountBalanceRow
            Dim rowAccountBalance As AccountBalanceRow = CType(Me.NewRow, AccountBalanceRow)
            rowAccountBalance.HouseholdId = HouseholdId
            rowAccountBalance.CardholderName = CardholderName
            Me.Rows.Add(rowAccountBalance)
            Return rowAccountBalance
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' DataTable.Clone makes the copy through CreateInstance, so the copy is already an
            ' AccountBalanceDataTable and this cast succeeds. Only the schema is copied, not the
            ' rows.
            Return CType(MyBase.Clone, AccountBalanceDataTable)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AccountBalanceDataTable()
        End Function

        ''' <summary>
        ''' Every row made by NewRow passes through here. That is what lets the typed Add method and
        ''' Item cast rows to AccountBalanceRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AccountBalanceRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AccountBalanceRow)
        End Function

    End Class

    Partial Public Class AccountBalanceRow
        Inherits Global.System.Data.DataRow

        Private tableAccountBalance As AccountBalanceDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is cached once so that each property can reach its column object
            ' without a lookup by name.
            Me.tableAccountBalance = CType(Me.Table, AccountBalanceDataTable)
        End Sub

        Public Property HouseholdId() As String
            Get
                ' A column never set holds DBNull. Converting DBNull to String throws an
                ' InvalidCastException instead of returning Nothing.
                Return CType(Me(Me.tableAccountBalance.HouseholdIdColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAccountBalance.HouseholdIdColumn) = value
            End Set
        End Property

        Public Property CardholderName() As String
            Get
                Return CType(Me(Me.tableAccountBalance.CardholderNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAccountBalance.CardholderNameColumn) = value
            End Set
        End Property

    End Class

    <Global.System.Serializable()> _
    Partial Public Class MonthlyBalanceDataTable
        Inherits Global.System.Data.TypedTableBase(Of MonthlyBalanceRow)

        Private columnBenefitMonth As Global.System.Data.DataColumn
        Private columnHouseholdId As Global.System.Data.DataColumn
        Private columnValidDates As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "MonthlyBalance"
            Me.columnBenefitMonth = New Global.System.Data.DataColumn("BenefitMonth", GetType(Date))
            Me.columnHouseholdId = New Global.System.Data.DataColumn("HouseholdId", GetType(String))
            Me.columnValidDates = New Global.System.Data.DataColumn("ValidDates", GetType(String))
            MyBase.Columns.Add(Me.columnBenefitMonth)
            MyBase.Columns.Add(Me.columnHouseholdId)
            MyBase.Columns.Add(Me.columnValidDates)
            ' As in AccountBalance, the primary key makes BenefitMonth required and unique. Two
            ' rows with the same date raise a ConstraintException, even when they belong to
            ' different households.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("MonthlyBalanceKey", New Global.System.Data.DataColumn() {Me.columnBenefitMonth}, True))
        End Sub

        Public ReadOnly Property BenefitMonthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitMonth
            End Get
        End Property

        Public ReadOnly Property HouseholdIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdId
            End Get
        End Property

        Public ReadOnly Property ValidDatesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValidDates
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As MonthlyBalanceRow
            Get
                Return CType(Me.Rows(index), MonthlyBalanceRow)
            End Get
        End Property

        ''' <summary>
        ''' The parent row supplies only its HouseholdId, which is copied into the new row. With a
        ''' parent whose HouseholdId is "A1", the new row gets "A1" and shows up among that parent's
        ''' child rows through AccountBalance_MonthlyBalance.
        ''' </summary>
        Public Overloads Function AddMonthlyBalanceRow(ByVal BenefitMonth As Date, ByVal parentAccountBalanceRowByAccountBalance_MonthlyBalance As AccountBalanceRow, ByVal ValidDates As String) As MonthlyBalanceRow
            Dim rowMonthlyBalance As MonthlyBalanceRow = CType(Me.NewRow, MonthlyBalanceRow)
            rowMonthlyBalance.BenefitMonth = BenefitMonth
            rowMonthlyBalance.HouseholdId = parentAccountBalanceRowByAccountBalance_MonthlyBalance.HouseholdId
            rowMonthlyBalance.ValidDates = ValidDates
            Me.Rows.Add(rowMonthlyBalance)
            Return rowMonthlyBalance
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Return CType(MyBase.Clone, MonthlyBalanceDataTable)
        End Function

        ''' <summary>
        ''' DataTable.Clone and Copy use CreateInstance to make the new table, so returning the
        ''' typed table keeps the Clone cast above valid.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MonthlyBalanceDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MonthlyBalanceRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MonthlyBalanceRow)
        End Function

    End Class

    Partial Public Class MonthlyBalanceRow
        Inherits Global.System.Data.DataRow

        Private tableMonthlyBalance As MonthlyBalanceDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMonthlyBalance = CType(Me.Table, MonthlyBalanceDataTable)
        End Sub

        Public Property BenefitMonth() As Date
            Get
                Return CType(Me(Me.tableMonthlyBalance.BenefitMonthColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMonthlyBalance.BenefitMonthColumn) = value
            End Set
        End Property

        Public Property HouseholdId() As String
            Get
                Return CType(Me(Me.tableMonthlyBalance.HouseholdIdColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMonthlyBalance.HouseholdIdColumn) = value
            End Set
        End Property

        Public Property ValidDates() As String
            Get
                ' ValidDates is plain text that is neither parsed nor checked here. Reading it
                ' while unset throws, for the same DBNull reason as HouseholdId.
                Return CType(Me(Me.tableMonthlyBalance.ValidDatesColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMonthlyBalance.ValidDatesColumn) = value
            End Set
        End Property

    End Class

    <Global.System.Serializable()> _
    Partial Public Class ItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ItemsRow)

        Private columnBenefitMonth As Global.System.Data.DataColumn
        Private columnDescription As Global.System.Data.DataColumn
        Private columnQty As Global.System.Data.DataColumn
        Private columnCatSubCat As Global.System.Data.DataColumn

        ''' <summary>
        ''' Unlike the other two tables, Items gets no key constraint. Any number of rows may share
        ''' a BenefitMonth, and identical rows are allowed.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "Items"
            Me.columnBenefitMonth = New Global.System.Data.DataColumn("BenefitMonth", GetType(Date))
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String))
            ' Qty is a Decimal column, so a fractional quantity such as 0.5 is stored as given
            ' rather than rounded to a whole number.
            Me.columnQty = New Global.System.Data.DataColumn("Qty", GetType(Decimal))
            Me.columnCatSubCat = New Global.System.Data.DataColumn("CatSubCat", GetType(String))
            MyBase.Columns.Add(Me.columnBenefitMonth)
            MyBase.Columns.Add(Me.columnDescription)
            MyBase.Columns.Add(Me.columnQty)
            MyBase.Columns.Add(Me.columnCatSubCat)
        End Sub

        Public ReadOnly Property BenefitMonthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitMonth
            End Get
        End Property

        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Public ReadOnly Property QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property

        Public ReadOnly Property CatSubCatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCatSubCat
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ItemsRow
            Get
                Return CType(Me.Rows(index), ItemsRow)
            End Get
        End Property

        ''' <summary>
        ''' Only the parent's BenefitMonth is copied into the new item. The parent's HouseholdId is
        ''' not stored, so an item reaches its household only through its month. A parent month row
        ''' dated the first of a month gives each item that same date, and MonthlyBalance_Items then
        ''' lists those items under that row.
        ''' </summary>
        Public Overloads Function AddItemsRow(ByVal parentMonthlyBalanceRowByMonthlyBalance_Items As MonthlyBalanceRow, ByVal Description As String, ByVal Qty As Decimal, ByVal CatSubCat As String) As ItemsRow
            Dim rowItems As ItemsRow = CType(Me.NewRow, ItemsRow)
            rowItems.BenefitMonth = parentMonthlyBalanceRowByMonthlyBalance_Items.BenefitMonth
            rowItems.Description = Description
            rowItems.Qty = Qty
            rowItems.CatSubCat = CatSubCat
            Me.Rows.Add(rowItems)
            Return rowItems
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The same CreateInstance path as the other tables makes this cast hold. The copy has
            ' the four columns and no rows.
            Return CType(MyBase.Clone, ItemsDataTable)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ItemsDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ItemsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ItemsRow)
        End Function

    End Class

    Partial Public Class ItemsRow
        Inherits Global.System.Data.DataRow

        Private tableItems As ItemsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The table is cached here for the same reason as in the other row classes: every
            ' property below goes through its column objects.
            Me.tableItems = CType(Me.Table, ItemsDataTable)
        End Sub

        Public Property BenefitMonth() As Date
            Get
                Return CType(Me(Me.tableItems.BenefitMonthColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableItems.BenefitMonthColumn) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return CType(Me(Me.tableItems.DescriptionColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableItems.DescriptionColumn) = value
            End Set
        End Property

        Public Property Qty() As Decimal
            Get
                ' Values set through this property read back as Decimal. An unset Qty holds
                ' DBNull, and the read throws instead of giving zero.
                Return CType(Me(Me.tableItems.QtyColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableItems.QtyColumn) = value
            End Set
        End Property

        Public Property CatSubCat() As String
            Get
                ' CatSubCat is kept as a single string, and this class neither splits nor
                ' validates it.
                Return CType(Me(Me.tableItems.CatSubCatColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableItems.CatSubCatColumn) = value
            End Set
        End Property

    End Class

End Class

End Namespace
