Option Strict Off
Option Explicit On

'''<summary>
'''Typed dataset of a direct-distribution redemption: RedeemedItems holds the items redeemed in this
'''session (the same columns, in the same order, as dsRedeemedFoodReceipt.RedeemedItems) and ActiveUPCs
'''the codes that can be redeemed, keyed by UPC.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsRedeemedFoodItems")>  _
Partial Public Class dsRedeemedFoodItems
    Inherits Global.System.Data.DataSet
    
    Private tableRedeemedItems As RedeemedItemsDataTable
    
    Private tableActiveUPCs As ActiveUPCsDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.DataSetName = "dsRedeemedFoodItems"
        Me.Namespace = "http://tempuri.org/dsRedeemedFoodItems.xsd"
        Me.tableRedeemedItems = New RedeemedItemsDataTable()
        MyBase.Tables.Add(Me.tableRedeemedItems)
        Me.tableActiveUPCs = New ActiveUPCsDataTable()
        MyBase.Tables.Add(Me.tableActiveUPCs)
        Me.EndInit
    End Sub
    
    Public ReadOnly Property RedeemedItems() As RedeemedItemsDataTable
        Get
            Return Me.tableRedeemedItems
        End Get
    End Property
    
    Public ReadOnly Property ActiveUPCs() As ActiveUPCsDataTable
        Get
            Return Me.tableActiveUPCs
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Return New dsRedeemedFoodItems()
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class RedeemedItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of RedeemedItemsRow)
        
        Private columnRedeemedItemID As Global.System.Data.DataColumn
        
        Private columnFoodInstrumentID As Global.System.Data.DataColumn
        
        Private columnRedeemedQty As Global.System.Data.DataColumn
        
        Private columnDistributionItemID As Global.System.Data.DataColumn
        
        Private columnUpcDescription As Global.System.Data.DataColumn
        
        Private columnUPC As Global.System.Data.DataColumn
        
        Private columnUPCPrice As Global.System.Data.DataColumn
        
        Private columnUpcPackageSizeUnits As Global.System.Data.DataColumn
        
        Private columnUOM As Global.System.Data.DataColumn
        
        Private columnPurchaseDate As Global.System.Data.DataColumn
        
        Private columnFlag As Global.System.Data.DataColumn
        
        Private columnIssuedQty As Global.System.Data.DataColumn
        
        Private columnAvailableQty As Global.System.Data.DataColumn
        
        Private columnDistributedQty As Global.System.Data.DataColumn
        
        Private columnPaidAmount As Global.System.Data.DataColumn
        
        Private columnItemWeight As Global.System.Data.DataColumn
        
        Private columnInventoryLocationID As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "RedeemedItems"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property RedeemedItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRedeemedItemID
            End Get
        End Property
        
        Public ReadOnly Property FoodInstrumentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodInstrumentID
            End Get
        End Property
        
        Public ReadOnly Property RedeemedQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRedeemedQty
            End Get
        End Property
        
        Public ReadOnly Property DistributionItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistributionItemID
            End Get
        End Property
        
        Public ReadOnly Property UpcDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpcDescription
            End Get
        End Property
        
        Public ReadOnly Property UPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPC
            End Get
        End Property
        
        Public ReadOnly Property UPCPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPCPrice
            End Get
        End Property
        
        Public ReadOnly Property UpcPackageSizeUnitsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpcPackageSizeUnits
            End Get
        End Property
        
        Public ReadOnly Property UOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM
            End Get
        End Property
        
        Public ReadOnly Property PurchaseDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseDate
            End Get
        End Property
        
        Public ReadOnly Property FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFlag
            End Get
        End Property
        
        Public ReadOnly Property IssuedQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuedQty
            End Get
        End Property
        
        Public ReadOnly Property AvailableQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvailableQty
            End Get
        End Property
        
        Public ReadOnly Property DistributedQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistributedQty
            End Get
        End Property
        
        Public ReadOnly Property PaidAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaidAmount
            End Get
        End Property
        
        Public ReadOnly Property ItemWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemWeight
            End Get
        End Property
        
        Public ReadOnly Property InventoryLocationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInventoryLocationID
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As RedeemedItemsRow
            Get
                Return CType(Me.Rows(index),RedeemedItemsRow)
            End Get
        End Property
        
        Public Sub AddRedeemedItemsRow(ByVal row As RedeemedItemsRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Function FindByRedeemedItemID(ByVal RedeemedItemID As Long) As RedeemedItemsRow
            Return CType(Me.Rows.Find(New Object() {RedeemedItemID}),RedeemedItemsRow)
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RedeemedItemsDataTable = CType(MyBase.Clone,RedeemedItemsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RedeemedItemsDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnRedeemedItemID = MyBase.Columns("RedeemedItemID")
            Me.columnFoodInstrumentID = MyBase.Columns("FoodInstrumentID")
            Me.columnRedeemedQty = MyBase.Columns("RedeemedQty")
            Me.columnDistributionItemID = MyBase.Columns("DistributionItemID")
            Me.columnUpcDescription = MyBase.Columns("UpcDescription")
            Me.columnUPC = MyBase.Columns("UPC")
            Me.columnUPCPrice = MyBase.Columns("UPCPrice")
            Me.columnUpcPackageSizeUnits = MyBase.Columns("UpcPackageSizeUnits")
            Me.columnUOM = MyBase.Columns("UOM")
            Me.columnPurchaseDate = MyBase.Columns("PurchaseDate")
            Me.columnFlag = MyBase.Columns("Flag")
            Me.columnIssuedQty = MyBase.Columns("IssuedQty")
            Me.columnAvailableQty = MyBase.Columns("AvailableQty")
            Me.columnDistributedQty = MyBase.Columns("DistributedQty")
            Me.columnPaidAmount = MyBase.Columns("PaidAmount")
            Me.columnItemWeight = MyBase.Columns("ItemWeight")
            Me.columnInventoryLocationID = MyBase.Columns("InventoryLocationID")
            Me.columnDescription = MyBase.Columns("Description")
        End Sub
        
        Private Sub InitClass()
            Me.columnRedeemedItemID = New Global.System.Data.DataColumn("RedeemedItemID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRedeemedItemID)
            Me.columnFoodInstrumentID = New Global.System.Data.DataColumn("FoodInstrumentID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodInstrumentID)
            Me.columnRedeemedQty = New Global.System.Data.DataColumn("RedeemedQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRedeemedQty)
            Me.columnDistributionItemID = New Global.System.Data.DataColumn("DistributionItemID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributionItemID)
            Me.columnUpcDescription = New Global.System.Data.DataColumn("UpcDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpcDescription)
            Me.columnUPC = New Global.System.Data.DataColumn("UPC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPC)
            Me.columnUPCPrice = New Global.System.Data.DataColumn("UPCPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCPrice)
            Me.columnUpcPackageSizeUnits = New Global.System.Data.DataColumn("UpcPackageSizeUnits", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpcPackageSizeUnits)
            Me.columnUOM = New Global.System.Data.DataColumn("UOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM)
            Me.columnPurchaseDate = New Global.System.Data.DataColumn("PurchaseDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseDate)
            Me.columnFlag = New Global.System.Data.DataColumn("Flag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlag)
            Me.columnIssuedQty = New Global.System.Data.DataColumn("IssuedQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuedQty)
            Me.columnAvailableQty = New Global.System.Data.DataColumn("AvailableQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvailableQty)
            Me.columnDistributedQty = New Global.System.Data.DataColumn("DistributedQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributedQty)
            Me.columnPaidAmount = New Global.System.Data.DataColumn("PaidAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidAmount)
            Me.columnItemWeight = New Global.System.Data.DataColumn("ItemWeight", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemWeight)
            Me.columnInventoryLocationID = New Global.System.Data.DataColumn("InventoryLocationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInventoryLocationID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("RedeemedItemsKey1", New Global.System.Data.DataColumn() {Me.columnRedeemedItemID}, true))
            Me.columnRedeemedItemID.AllowDBNull = false
            Me.columnRedeemedItemID.Unique = true
        End Sub
        
        Public Function NewRedeemedItemsRow() As RedeemedItemsRow
            Return CType(Me.NewRow,RedeemedItemsRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RedeemedItemsRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RedeemedItemsRow)
        End Function
        
        Public Sub RemoveRedeemedItemsRow(ByVal row As RedeemedItemsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RedeemedItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableRedeemedItems As RedeemedItemsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRedeemedItems = CType(Me.Table,RedeemedItemsDataTable)
        End Sub
        
        Public Property RedeemedItemID() As Long
            Get
                Return CType(Me(Me.tableRedeemedItems.RedeemedItemIDColumn),Long)
            End Get
            Set
                Me(Me.tableRedeemedItems.RedeemedItemIDColumn) = value
            End Set
        End Property
        
        Public Property FoodInstrumentID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.FoodInstrumentIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodInstrumentID' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.FoodInstrumentIDColumn) = value
            End Set
        End Property
        
        Public Property RedeemedQty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.RedeemedQtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RedeemedQty' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.RedeemedQtyColumn) = value
            End Set
        End Property
        
        Public Property DistributionItemID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.DistributionItemIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistributionItemID' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.DistributionItemIDColumn) = value
            End Set
        End Property
        
        Public Property UpcDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.UpcDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpcDescription' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.UpcDescriptionColumn) = value
            End Set
        End Property
        
        Public Property UPC() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.UPCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UPC' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.UPCColumn) = value
            End Set
        End Property
        
        Public Property UPCPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.UPCPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UPCPrice' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.UPCPriceColumn) = value
            End Set
        End Property
        
        Public Property UpcPackageSizeUnits() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.UpcPackageSizeUnitsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpcPackageSizeUnits' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.UpcPackageSizeUnitsColumn) = value
            End Set
        End Property
        
        Public Property UOM() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.UOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UOM' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.UOMColumn) = value
            End Set
        End Property
        
        Public Property PurchaseDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.PurchaseDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseDate' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.PurchaseDateColumn) = value
            End Set
        End Property
        
        Public Property Flag() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.FlagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Flag' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.FlagColumn) = value
            End Set
        End Property
        
        Public Property IssuedQty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.IssuedQtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssuedQty' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.IssuedQtyColumn) = value
            End Set
        End Property
        
        Public Property AvailableQty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.AvailableQtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AvailableQty' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.AvailableQtyColumn) = value
            End Set
        End Property
        
        Public Property DistributedQty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.DistributedQtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistributedQty' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.DistributedQtyColumn) = value
            End Set
        End Property
        
        Public Property PaidAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.PaidAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidAmount' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.PaidAmountColumn) = value
            End Set
        End Property
        
        Public Property ItemWeight() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.ItemWeightColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemWeight' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.ItemWeightColumn) = value
            End Set
        End Property
        
        Public Property InventoryLocationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.InventoryLocationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InventoryLocationID' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.InventoryLocationIDColumn) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedeemedItems.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'RedeemedItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedeemedItems.DescriptionColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class ActiveUPCsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ActiveUPCsRow)
        
        Private columnUPC As Global.System.Data.DataColumn
        
        Private columnQuickBooksListID As Global.System.Data.DataColumn
        
        Private columnPrice As Global.System.Data.DataColumn
        
        Private columnUpcDescription As Global.System.Data.DataColumn
        
        Private columnPackageSize As Global.System.Data.DataColumn
        
        Private columnUpcPackageSizeUnits As Global.System.Data.DataColumn
        
        Private columnUOM As Global.System.Data.DataColumn
        
        Private columnPackageQty As Global.System.Data.DataColumn
        
        Private columnFlag As Global.System.Data.DataColumn
        
        Private columnPluInd As Global.System.Data.DataColumn
        
        Private columnCVB As Global.System.Data.DataColumn
        
        Private columnDistributionItemID As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "ActiveUPCs"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property UPCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPC
            End Get
        End Property
        
        Public ReadOnly Property QuickBooksListIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuickBooksListID
            End Get
        End Property
        
        Public ReadOnly Property PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrice
            End Get
        End Property
        
        Public ReadOnly Property UpcDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpcDescription
            End Get
        End Property
        
        Public ReadOnly Property PackageSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPackageSize
            End Get
        End Property
        
        Public ReadOnly Property UpcPackageSizeUnitsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpcPackageSizeUnits
            End Get
        End Property
        
        Public ReadOnly Property UOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM
            End Get
        End Property
        
        Public ReadOnly Property PackageQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPackageQty
            End Get
        End Property
        
        Public ReadOnly Property FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFlag
            End Get
        End Property
        
        Public ReadOnly Property PluIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPluInd
            End Get
        End Property
        
        Public ReadOnly Property CVBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVB
            End Get
        End Property
        
        Public ReadOnly Property DistributionItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistributionItemID
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As ActiveUPCsRow
            Get
                Return CType(Me.Rows(index),ActiveUPCsRow)
            End Get
        End Property
        
        Public Sub AddActiveUPCsRow(ByVal row As ActiveUPCsRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Function FindByUPC(ByVal UPC As Long) As ActiveUPCsRow
            Return CType(Me.Rows.Find(New Object() {UPC}),ActiveUPCsRow)
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ActiveUPCsDataTable = CType(MyBase.Clone,ActiveUPCsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ActiveUPCsDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnUPC = MyBase.Columns("UPC")
            Me.columnQuickBooksListID = MyBase.Columns("QuickBooksListID")
            Me.columnPrice = MyBase.Columns("Price")
            Me.columnUpcDescription = MyBase.Columns("UpcDescription")
            Me.columnPackageSize = MyBase.Columns("PackageSize")
            Me.columnUpcPackageSizeUnits = MyBase.Columns("UpcPackageSizeUnits")
            Me.columnUOM = MyBase.Columns("UOM")
            Me.columnPackageQty = MyBase.Columns("PackageQty")
            Me.columnFlag = MyBase.Columns("Flag")
            Me.columnPluInd = MyBase.Columns("PluInd")
            Me.columnCVB = MyBase.Columns("CVB")
            Me.columnDistributionItemID = MyBase.Columns("DistributionItemID")
        End Sub
        
        Private Sub InitClass()
            Me.columnUPC = New Global.System.Data.DataColumn("UPC", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPC)
            Me.columnQuickBooksListID = New Global.System.Data.DataColumn("QuickBooksListID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuickBooksListID)
            Me.columnPrice = New Global.System.Data.DataColumn("Price", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrice)
            Me.columnUpcDescription = New Global.System.Data.DataColumn("UpcDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpcDescription)
            Me.columnPackageSize = New Global.System.Data.DataColumn("PackageSize", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPackageSize)
            Me.columnUpcPackageSizeUnits = New Global.System.Data.DataColumn("UpcPackageSizeUnits", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpcPackageSizeUnits)
            Me.columnUOM = New Global.System.Data.DataColumn("UOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM)
            Me.columnPackageQty = New Global.System.Data.DataColumn("PackageQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPackageQty)
            Me.columnFlag = New Global.System.Data.DataColumn("Flag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlag)
            Me.columnPluInd = New Global.System.Data.DataColumn("PluInd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPluInd)
            Me.columnCVB = New Global.System.Data.DataColumn("CVB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVB)
            Me.columnDistributionItemID = New Global.System.Data.DataColumn("DistributionItemID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributionItemID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ActiveUPCsKey1", New Global.System.Data.DataColumn() {Me.columnUPC}, true))
            Me.columnUPC.AllowDBNull = false
            Me.columnUPC.Unique = true
        End Sub
        
        Public Function NewActiveUPCsRow() As ActiveUPCsRow
            Return CType(Me.NewRow,ActiveUPCsRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ActiveUPCsRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ActiveUPCsRow)
        End Function
        
        Public Sub RemoveActiveUPCsRow(ByVal row As ActiveUPCsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ActiveUPCsRow
        Inherits Global.System.Data.DataRow
        
        Private tableActiveUPCs As ActiveUPCsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableActiveUPCs = CType(Me.Table,ActiveUPCsDataTable)
        End Sub
        
        Public Property UPC() As Long
            Get
                Return CType(Me(Me.tableActiveUPCs.UPCColumn),Long)
            End Get
            Set
                Me(Me.tableActiveUPCs.UPCColumn) = value
            End Set
        End Property
        
        Public Property QuickBooksListID() As String
            Get
                Try 
                    Return CType(Me(Me.tableActiveUPCs.QuickBooksListIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QuickBooksListID' in table 'ActiveUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActiveUPCs.QuickBooksListIDColumn) = value
            End Set
        End Property
        
        Public Property Price() As Double
            Get
                Try 
                    Return CType(Me(Me.tableActiveUPCs.PriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Price' in table 'ActiveUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActiveUPCs.PriceColumn) = value
            End Set
        End Property
        
        Public Property UpcDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableActiveUPCs.UpcDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpcDescription' in table 'ActiveUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActiveUPCs.UpcDescriptionColumn) = value
            End Set
        End Property
        
        Public Property PackageSize() As Double
            Get
                Try 
                    Return CType(Me(Me.tableActiveUPCs.PackageSizeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PackageSize' in table 'ActiveUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActiveUPCs.PackageSizeColumn) = value
            End Set
        End Property
        
        Public Property UpcPackageSizeUnits() As Double
            Get
                Try 
                    Return CType(Me(Me.tableActiveUPCs.UpcPackageSizeUnitsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpcPackageSizeUnits' in table 'ActiveUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActiveUPCs.UpcPackageSizeUnitsColumn) = value
            End Set
        End Property
        
        Public Property UOM() As String
            Get
                Try 
                    Return CType(Me(Me.tableActiveUPCs.UOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UOM' in table 'ActiveUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActiveUPCs.UOMColumn) = value
            End Set
        End Property
        
        Public Property PackageQty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableActiveUPCs.PackageQtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PackageQty' in table 'ActiveUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActiveUPCs.PackageQtyColumn) = value
            End Set
        End Property
        
        Public Property Flag() As String
            Get
                Try 
                    Return CType(Me(Me.tableActiveUPCs.FlagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Flag' in table 'ActiveUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActiveUPCs.FlagColumn) = value
            End Set
        End Property
        
        Public Property PluInd() As String
            Get
                Try 
                    Return CType(Me(Me.tableActiveUPCs.PluIndColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PluInd' in table 'ActiveUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActiveUPCs.PluIndColumn) = value
            End Set
        End Property
        
        Public Property CVB() As String
            Get
                Try 
                    Return CType(Me(Me.tableActiveUPCs.CVBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CVB' in table 'ActiveUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActiveUPCs.CVBColumn) = value
            End Set
        End Property
        
        Public Property DistributionItemID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableActiveUPCs.DistributionItemIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistributionItemID' in table 'ActiveUPCs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActiveUPCs.DistributionItemIDColumn) = value
            End Set
        End Property
        
        Public Function IsQuickBooksListIDNull() As Boolean
            Return Me.IsNull(Me.tableActiveUPCs.QuickBooksListIDColumn)
        End Function
        
        Public Function IsUpcDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableActiveUPCs.UpcDescriptionColumn)
        End Function
        
        Public Function IsPluIndNull() As Boolean
            Return Me.IsNull(Me.tableActiveUPCs.PluIndColumn)
        End Function
        
        Public Function IsDistributionItemIDNull() As Boolean
            Return Me.IsNull(Me.tableActiveUPCs.DistributionItemIDColumn)
        End Function
        
    End Class
    
End Class
