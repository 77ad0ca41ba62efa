' Keeps a batch-based inventory ledger in a typed dataset. Receipts open batches, and adjustments
' draw quantity out of the oldest open batch of a UPC first. Each change becomes a CVBInventory
' row flagged for insert or update, and Save later writes those rows to the
' DirectDistributionInventory table. Lookups and reports work on copies of the dataset: they
' filter rows by batch, UPC, transaction type and the IsEmpty flag, and sum signed quantities to
' get what a batch still holds. When a batch is used up, all its rows are set to IsEmpty 'Y' so
' later lookups skip it. The same rows also feed the DataGrid table styles and the report datasets
' built here.
Imports System.Windows.Forms
Imports WIC.Common

Partial Public Class Inventory
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Dialog modes numbered from 1; members without an explicit value count on from the previous
    ''' one, so Receive is 1, Adjust 2, Report 3 and Edit 4.
    ''' </summary>
    Public Enum DialogMode
        Receive = 1
        Adjust
        Report
        Edit
        ''' <summary>
        ''' Each alias takes the value of the member it names, so eEditByBatchReceivables is 4,
        ''' Select 3, AddCVBUPC 1 and CVBInventoryAdjustment 2, and a value compared against either
        ''' name matches both.
        ''' </summary>
        eEditByBatchReceivables = Edit
        [Select] = Report
        AddCVBUPC = Receive
        CVBInventoryAdjustment = Adjust
        TransferCVB = 5
    End Enum

    ''' <summary>
    ''' Report kinds numbered 1 to 4 in declaration order: CurrentInventory 1, InventoryBalances 2,
    ''' InventoryAdjustments 3, PriceList 4.
    ''' </summary>
    Public Enum ReportType
        CurrentInventory = 1
        InventoryBalances
        InventoryAdjustments
        PriceList
        ''' <summary>
        ''' Short aliases share the numbers of the full names, so Balances is 2, Adjustments 3 and
        ''' Prices 4.
        ''' </summary>
        Balances = InventoryBalances
        Adjustments = InventoryAdjustments
        Prices = PriceList
    End Enum

#Region "Properites"
    ''' <summary>
    ''' Working dataset that every insert, update and Save acts on; the read helpers take copies of
    ''' it so their filters and sorts do not disturb its default view.
    ''' </summary>
    Private mDS As dsInventory
    ''' <summary>
    ''' Location stamped on every row inserted or edited through ReceiveInventory, EditReceivable
    ''' and AdjustInventory; -1 when the constructor found no rows to take it from.
    ''' </summary>
    Private mLocationID As Integer

    ''' <summary>
    ''' Transaction type codes as two-character strings matching the TransactionTypeID column; the
    ''' literals '01', '02' and '10' used in the filters below are the same values as AsPlaceOrder,
    ''' AsReceive and AsDistribute.
    ''' </summary>
    Public AsPlaceOrder As String = "01"
    Public AsReceive As String = "02"
    Public AsSpoilage As String = "03"
    Public AsDamaged As String = "04"
    Public AsLost As String = "05"
    Public AsStolen As String = "06"
    Public AsDemo As String = "07"
    Public AsTransferOut As String = "08"
    Public AsTransferIn As String = "09"
    Public AsDistribute As String = "10"
    Public AsReconcile As String = "11"

    ''' <summary>
    ''' Hands out the working dataset itself, not a copy, so a caller sees pending unsaved rows;
    ''' setting it swaps the dataset but leaves LocationID as it was.
    ''' </summary>
    Public Property Dataset() As dsInventory
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsInventory)
            mDS = Value
        End Set
    End Property

    ''' <summary>
    ''' Can be changed after construction; the new value applies only to rows written afterwards.
    ''' </summary>
    Public Property LocationID() As Integer
        Get
            Return mLocationID
        End Get
        Set(ByVal Value As Integer)
            mLocationID = Value
        End Set
    End Property
#End Region

#Region "Dataset Modification Helper Functions"
    ''' <summary>
    ''' Builds a new CVBInventory row in the working dataset with flag "I", so Save issues an INSERT
    ''' for it; nothing reaches the database here.
    ''' </summary>
    Private Sub InsertInventoryRow(ByVal LocationID As Integer, ByVal BatchID As Integer, ByVal TransTypeID As String, ByVal TransDate As Date, ByVal UPC As String, ByVal UpcDesc As String, ByVal UOM As String, ByVal Quantity As Double, ByVal Price As Double, ByVal IsEmpty As String)
        Dim dr As dsInventory.CVBInventoryRow = CType(Me.mDS.CVBInventory.NewRow, dsInventory.CVBInventoryRow)
        ' This key is only local: it is the highest key visible in the table's default view plus
        ' one, and Save replaces it with the number the database assigns.
        dr.KeyIndex = GetCurrentInventoryKeyIndexMaxPlus1()
        dr.BatchID = BatchID
        dr.LocationID = LocationID
        dr.TransactionTypeID = TransTypeID
        ' An unknown type code gives an empty description rather than an error.
        dr.TransactionType = GetTransactionTypeDescription(TransTypeID)
        dr.TransactionDate = TransDate
        dr.UPCCd = UPC
        dr.UpcDescription = UpcDesc
        dr.UnitOfMeasureCD = UOM
        dr.Quantity = Quantity
        dr.IsEmpty = IsEmpty

        ' Any price of -1 or lower leaves Price and PricePerQuantity unset; otherwise unit price
        ' is price over quantity, e.g. 12.00 for 4 units gives 3.00, while zero or negative
        ' quantities (adjustment rows) give a unit price of 0.
        If Price > -1 Then
            dr.Price = Price
            If dr.Quantity > 0 Then
                dr.PricePerQuantity = dr.Price / dr.Quantity
            Else
                dr.PricePerQuantity = 0
            End If
        End If

        ' "I" marks the row as new so Save inserts it and later edits keep it an insert.
        dr.ModificationFlag = "I"
        Me.mDS.CVBInventory.AddCVBInventoryRow(dr)
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose primary key is KeyIndex; when no such row exists
    ''' the call changes nothing and reports nothing.
    ''' </summary>
    Private Sub UpdateInventoryRow(ByVal KeyIndex As Integer, ByVal LocationID As Integer, ByVal BatchID As Integer, ByVal TransTypeID As String, ByVal TransDate As Date, ByVal UPC As String, ByVal UpcDesc As String, ByVal UOM As String, ByVal Quantity As Double, ByVal Price As Double, ByVal IsEmpty As String)
        Dim dr As dsInventory.CVBInventoryRow = CType(Me.mDS.CVBInventory.Rows.Find(KeyIndex), dsInventory.CVBInventoryRow)
        If Not dr Is Nothing Then
            dr.LocationID = LocationID
            dr.BatchID = BatchID
            dr.TransactionTypeID = TransTypeID
            dr.TransactionType = GetTransactionTypeDescription(TransTypeID)
            dr.TransactionDate = TransDate
            dr.UPCCd = UPC
            dr.UpcDescription = UpcDesc
            dr.UnitOfMeasureCD = UOM
            dr.Quantity = Quantity
            dr.IsEmpty = IsEmpty
            ' Same price rule as on insert: a price of -1 or lower keeps the stored price and unit
            ' price.
            If Price > -1 Then
                dr.Price = Price
                If dr.Quantity > 0 Then
                    dr.PricePerQuantity = dr.Price / dr.Quantity
                Else
                    dr.PricePerQuantity = 0
                End If
            End If

            ' A row still flagged "I" has never been written, so it must stay an insert; only rows
            ' already in the database become "U".
            If dr.ModificationFlag <> "I" Then
                dr.ModificationFlag = "U"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets IsEmpty to 'Y' on every still-open row of a batch (receipt and adjustments alike),
    ''' which removes the batch from GetOldestBatchID and from the available quantity sums.
    ''' </summary>
    Private Sub MarkBatchAsEmptied(ByVal BatchID As Integer)
        Try
            Dim dr As dsInventory.CVBInventoryRow
            Dim dv As DataView
            Dim ds As dsInventory
            ' The rows are enumerated from a copy because UpdateInventoryRow changes IsEmpty on
            ' the working rows; enumerating a view of the working table filtered on ISEMPTY 'N'
            ' would have rows drop out of it mid-loop.
            ds = CType(Me.mDS.Copy, dsInventory)
            dv = ds.CVBInventory.DefaultView
            ' Only open rows are touched, so rows already emptied keep their flags and are not
            ' marked "U" again.
            dv.RowFilter = "BATCHID = " & CStr(BatchID) & " and ISEMPTY LIKE 'N'"
            If dv.Count > 0 Then
                dv.Sort = "KEYINDEX asc"
                For Each drv As DataRowView In dv
                    dr = CType(drv.Row, dsInventory.CVBInventoryRow)
                    ' The row's own values are passed back unchanged except IsEmpty, so the update
                    ' only flips the flag and recomputes the unit price from the same price and
                    ' quantity.
                    UpdateInventoryRow(CInt(dr.KeyIndex), CInt(dr.LocationID), CInt(dr.BatchID), dr.TransactionTypeID, dr.TransactionDate, dr.UPCCd, dr.UpcDescription, dr.UnitOfMeasureCD, dr.Quantity, dr.Price, "Y")
                Next
            End If
            ds = Nothing
            dv.RowFilter = ""
        Catch ex As Exception
            ' Failures are passed on to the caller so an adjustment in progress does not silently
            ' continue.
            Throw ex
        End Try
    End Sub

#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Wraps the given dataset without copying it and takes the location from the first inventory
    ''' row, or -1 when the table is empty.
    ''' </summary>
    Public Sub New(ByVal InventoryDataset As dsInventory)
        Me.mDS = InventoryDataset
        If Me.mDS.CVBInventory.Rows.Count > 0 Then
            Me.mLocationID = CInt(Me.mDS.CVBInventory(0).LocationID)
        Else
            Me.mLocationID = -1
        End If
    End Sub

    ''' <summary>
    ''' Finds the description by the TransactionTypes primary key on a copy of the dataset; returns
    ''' an empty string when the code is absent.
    ''' </summary>
    Private Function GetTransactionTypeDescription(ByVal TransactionTypeID As String) As String
        Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
        Dim dr As dsInventory.TransactionTypesRow = CType(ds.TransactionTypes.Rows.Find(TransactionTypeID), dsInventory.TransactionTypesRow)
        ds = Nothing
        If dr Is Nothing Then
            Return ""
        Else
            Return dr.TransactionType
        End If
    End Function

    ''' <summary>
    ''' Reaches the same table through the Dataset property, so it returns the same number as
    ''' GetCurrentInventoryKeyIndexMaxPlus1: highest KEYINDEX in the default view plus one, or 1
    ''' when the view is empty.
    ''' </summary>
    Private Function GetKeyIndexMaxPlus1() As Integer
        Dim dv As DataView = Me.Dataset.CVBInventory.DefaultView
        If dv.Count > 0 Then
            dv.Sort = "KEYINDEX desc"
            Return CInt(dv(0).Item("KEYINDEX")) + 1
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Sorts the working table's default view descending and reads its first row, e.g. keys 3, 7, 5
    ''' give 8; the view keeps this sort afterwards, and rows hidden by a filter on that view are
    ''' not counted.
    ''' </summary>
    Private Function GetCurrentInventoryKeyIndexMaxPlus1() As Integer
        Dim dv As DataView = Me.mDS.CVBInventory.DefaultView
        If dv.Count > 0 Then
            dv.Sort = "KEYINDEX desc"
            Return CInt(dv(0).Item("KEYINDEX")) + 1
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Takes the highest BATCHID in the dataset returned by LoadCVBKeys and adds one, or returns 1
    ''' when it has no rows.
    ''' </summary>
    Private Function GetBatchIDMaxPlus1() As Integer
        Dim ds As dsInventory = LoadCVBKeys()
        Dim dv As DataView = ds.CVBInventory.DefaultView
        ds = Nothing
        If dv.Count > 0 Then
            dv.Sort = "BATCHID desc"
            Return CInt(dv(0).Item("BATCHID")) + 1
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Looks up a UPC's description in CVBUPCs by primary key; an empty table or any failure gives
    ''' an empty string.
    ''' </summary>
    Private Function GetUPCDescription(ByVal UPC As String) As String
        Try
            Dim UpcDesc As String = ""
            Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
            If ds.CVBUPCs.Rows.Count > 0 Then
                ' When the UPC is not in the table, Find returns Nothing and reading the
                ' description throws, which the handler turns into an empty string.
                UpcDesc = CType(ds.CVBUPCs.Rows.Find(UPC), dsInventory.CVBUPCsRow).UPCDESCRIPTION
            End If
            ds = Nothing
            Return UpcDesc
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as GetUPCDescription but for the unit of measure code; an unknown UPC likewise
    ''' ends in an empty string.
    ''' </summary>
    Private Function GetUPCUnitOfMeasure(ByVal UPC As String) As String
        Try
            Dim UOMCD As String = ""
            Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
            If ds.CVBUPCs.Rows.Count > 0 Then
                UOMCD = CType(ds.CVBUPCs.Rows.Find(UPC), dsInventory.CVBUPCsRow).UNITOFMEASURECD
            End If
            ds = Nothing
            Return UOMCD
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Picks the batch to draw from next: among open receipt rows ('02') for the UPC, the one with
    ''' the earliest transaction date.
    ''' </summary>
    Private Function GetOldestBatchID(ByVal UPC As String) As Integer
        Try
            Dim BatchID As Integer = 0
            Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
            Dim dv As DataView = ds.CVBInventory.DefaultView
            dv.RowFilter = "UPCCD LIKE '" & UPC & "' and TRANSACTIONTYPEID LIKE '02' and ISEMPTY LIKE 'N'"
            If dv.Count > 0 Then
                dv.Sort = "TRANSACTIONDATE asc"
                BatchID = CInt(dv(0)("BATCHID"))
            Else
                ' -1 means no open batch remains, which is what ends the draw-down loops in
                ' GetExpectedCost and AdjustInventory; an exception returns 0 instead.
                BatchID = -1
            End If
            ds = Nothing
            Return BatchID
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Remaining quantity of a batch is the sum of the signed quantities of its open rows; e.g. a
    ''' receipt of 10 and an adjustment row of -3 give 7. Once the batch is emptied its rows no
    ''' longer match and the result is 0.
    ''' </summary>
    Private Function GetAvailableBatchQuantity(ByVal BatchID As Integer) As Double
        Try
            Dim qty As Double = 0
            Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
            Dim dv As DataView = ds.CVBInventory.DefaultView
            dv.RowFilter = "BATCHID = " & CStr(BatchID) & " and ISEMPTY LIKE 'N'"
            If dv.Count > 0 Then
                dv.Sort = "TRANSACTIONTYPEID asc"
                For Each drv As DataRowView In dv
                    qty += CType(drv.Row, dsInventory.CVBInventoryRow).Quantity
                Next
            End If
            ds = Nothing
            Return qty
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Unit price of a batch taken from the first open row of that batch in the view's unsorted
    ''' order; 0 when the batch has no open rows or on error.
    ''' </summary>
    Private Function GetBatchPricePer(ByVal BatchID As Integer) As Double
        Try
            Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
            Dim PricePer As Double = 0
            Dim dv As DataView = ds.CVBInventory.DefaultView
            dv.RowFilter = "BATCHID = " & CStr(BatchID) & " and ISEMPTY LIKE 'N'"
            If dv.Count > 0 Then
                PricePer = CDbl(dv(0).Item("PRICEPERQUANTITY"))
            End If
            ds = Nothing
            Return PricePer
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Total open quantity of a UPC across every batch and location, summed the same way as the
    ''' batch quantity; 0 on error.
    ''' </summary>
    Private Function GetAvailableUPCQuantity(ByVal UPC As String) As Double
        Try
            Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
            Dim qty As Double = 0
            Dim dv As DataView = ds.CVBInventory.DefaultView
            dv.RowFilter = "UPCCD = " & UPC & " and ISEMPTY LIKE 'N'"
            If dv.Count > 0 Then
                dv.Sort = "TRANSACTIONTYPEID asc"
                For Each drv As DataRowView In dv
                    qty += CType(drv.Row, dsInventory.CVBInventoryRow).Quantity
                Next
            End If
            ds = Nothing
            Return qty
        Catch ex As Exception
            Return 0
        End Try
    End Function
#End Region

#Region "Public Interface"
    ''' <summary>
    ''' True when any inventory row, open or emptied, carries the UPC; an error gives False.
    ''' </summary>
    Public Function SearchUPCInInternalInventory(ByVal UPC As String, ByVal LocationID As String) As Boolean
        Try
            Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
            Dim present As Boolean = False
            Dim dv As DataView = ds.CVBInventory.DefaultView
            dv.RowFilter = "UPCCD = " & UPC
            If dv.Count > 0 Then
                present = True
            End If
            ds = Nothing
            Return present
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Like the UPC total but limited to open rows at the given location; e.g. receipts of 10 at
    ''' location 2 and 5 at location 3 give 10 for location 2.
    ''' </summary>
    Public Function GetAvailableUPCQuantityByLocation(ByVal UPC As String, ByVal LocationID As Integer) As Double
        Try
            Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
            Dim qty As Double = 0
            Dim dv As DataView = ds.CVBInventory.DefaultView
            dv.RowFilter = "UPCCD = " & UPC & " and ISEMPTY LIKE 'N' and LocationID = " & CStr(LocationID)
            If dv.Count > 0 Then
                dv.Sort = "TRANSACTIONTYPEID asc"
                For Each drv As DataRowView In dv
                    qty += CType(drv.Row, dsInventory.CVBInventoryRow).Quantity
                Next
            End If
            ds = Nothing
            Return qty
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Lists open receipts whose batch still holds exactly what was received, that is, batches no
    ''' open adjustment has drawn from; only these are offered for editing.
    ''' </summary>
    Public Function GetEditableBatches() As dsInventory.CVBInventoryDataTable
        Try
            Dim dt As New dsInventory.CVBInventoryDataTable
            Dim currentQty As Double
            Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
            Dim dv As DataView = ds.CVBInventory.DefaultView
            dv.RowFilter = "TRANSACTIONTYPEID LIKE '02' and ISEMPTY LIKE 'N'"
            dv.Sort = "BATCHID asc"
            If dv.Count > 0 Then
                For Each drv As DataRowView In dv
                    Dim dr As dsInventory.CVBInventoryRow = CType(drv.Row, dsInventory.CVBInventoryRow)
                    currentQty = GetAvailableBatchQuantity(CInt(dr.BatchID))
                    ' E.g. a receipt of 10 with no other open rows gives an available 10 and is
                    ' listed; after a -3 adjustment the batch holds 7 and the receipt is left out.
                    If currentQty = dr.Quantity Then
                        ' The copy keeps the receipt's key, batch, quantities and prices; blank
                        ' strings and today's date fill the remaining positions of the new row.
                        dt.AddCVBInventoryRow(dr.KeyIndex, dr.LocationID, dr.BatchID, dr.TransactionTypeID, dr.TransactionType, dr.TransactionDate, dr.UPCCd, dr.Quantity, dr.IsEmpty, dr.Price, dr.PricePerQuantity, dr.CREATEUSERID, dr.CREATEDTTM, "", Date.Today, "", dr.UpcDescription, dr.UnitOfMeasureCD)
                    End If
                Next
            End If
            ds = Nothing
            Return dt
        Catch ex As Exception
            ' A failure returns Nothing rather than an empty table, so callers must check for it.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Prices a withdrawal of Quantity units of a UPC the way AdjustInventory would, oldest batch
    ''' first, without changing the working dataset.
    ''' </summary>
    Public Function GetExpectedCost(ByVal UPC As String, ByVal Quantity As Double) As Double
        Try
            Dim MarkBatch As Boolean = False
            Dim BatchID As Integer
            Dim BatchQty, BatchTransactionQty, AvailableQty As Double
            Dim pricePerUOM, TransPrice, TransQty, leftAfterTransaction, TransactionTotalPrice As Double
            ' The draw-down runs in a second Inventory over a copy, so batches it marks as emptied
            ' are only emptied in that copy.
            Dim ds As dsInventory = CType(Me.Dataset.Copy, dsInventory)
            Dim invn As New Inventory(ds)
            Dim runTotal As Double = Quantity

            TransactionTotalPrice = 0

            AvailableQty = invn.GetAvailableUPCQuantity(UPC)
            leftAfterTransaction = AvailableQty - Quantity

            ' Each pass takes from the oldest open batch until the request is met or no open batch
            ' remains.
            While Quantity > 0
                BatchID = invn.GetOldestBatchID(UPC)
                If BatchID <> -1 Then
                    BatchQty = invn.GetAvailableBatchQuantity(BatchID)
                    pricePerUOM = invn.GetBatchPricePer(BatchID)
                    ' If the batch holds more than is still wanted, only the remainder is taken
                    ' and the batch stays open; otherwise the whole batch is taken and emptied.
                    ' E.g. batches of 5 at 2.00 and 10 at 3.00, request 8: first 5 for 10.00
                    ' empties batch one, then 3 for 9.00, total 19.00.
                    BatchTransactionQty = BatchQty - Quantity
                    If BatchTransactionQty > 0 Then
                        TransQty = Quantity * -1
                        MarkBatch = False
                    ElseIf BatchTransactionQty <= 0 Then
                        TransQty = BatchQty * -1
                        MarkBatch = True
                    End If
                    TransPrice = System.Math.Abs(TransQty) * pricePerUOM
                    If MarkBatch Then
                        ' Emptying the batch in the copy is what makes the next GetOldestBatchID
                        ' call return the following batch; no adjustment row is added, so a partly
                        ' used batch is only drawn from once.
                        invn.MarkBatchAsEmptied(BatchID)
                    End If
                    TransactionTotalPrice += TransPrice
                    Quantity += TransQty
                Else
                    ' With stock exhausted the loop stops, so the cost covers only the units
                    ' actually available.
                    Quantity = 0 'terminate loop
                End If
            End While
            invn = Nothing

            Return TransactionTotalPrice
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Rewrites an existing row by key as a receipt at the current location, refreshing its
    ''' description and unit of measure from CVBUPCs and reopening it with IsEmpty 'N'; it returns
    ''' the given price even when no row has that key.
    ''' </summary>
    Public Function EditReceivable(ByVal KeyIndex As Integer, ByVal BatchId As Integer, ByVal UPC As String, ByVal TransDate As Date, ByVal Quantity As Double, ByVal Price As Double) As Double
        Try
            Call UpdateInventoryRow(KeyIndex, Me.mLocationID, BatchId, Me.AsReceive, TransDate, UPC, Me.GetUPCDescription(UPC), Me.GetUPCUnitOfMeasure(UPC), Quantity, Price, "N")
            Return Price
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Records a receipt as a new row in the working dataset and returns the given price, or 0 if
    ''' building the row fails.
    ''' </summary>
    Public Function ReceiveInventory(ByVal UPC As String, ByVal TransDate As Date, ByVal Quantity As Double, ByVal Price As Double) As Double
        Try
            ' Batch 0 is a placeholder: Save gives every new receipt row the next batch number
            ' from the database and reads it back into the row.
            Call InsertInventoryRow(Me.mLocationID, 0, Me.AsReceive, TransDate, UPC, Me.GetUPCDescription(UPC), Me.GetUPCUnitOfMeasure(UPC), Quantity, Price, "N")
            Return Price
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Takes Quantity units of a UPC out of stock, oldest batch first, writing one negative row of
    ''' the given type per batch touched, and returns the total value removed; exceptions are passed
    ''' on.
    ''' </summary>
    Public Function AdjustInventory(ByVal UPC As String, ByVal TransTypeID As String, ByVal TransDate As Date, ByVal Quantity As Double) As Double
        Try
            Dim MarkBatch As Boolean = False
            Dim BatchID As Integer
            Dim AainAtstgQuantity, AvailableQty As Double
            Dim AainAtstgPricePer As Double
            Dim BatchTransactionQty, TransactionQty As Double
            Dim Price As Double
            Dim LeftAfterTransaction As Double

            Dim TransactionTotalPrice As Double
            Dim runTotal As Double = Quantity
            TransactionTotalPrice = 0

            AvailableQty = GetAvailableUPCQuantity(UPC)
            LeftAfterTransaction = AvailableQty - Quantity
            While Quantity > 0
                BatchID = GetOldestBatchID(UPC)
                If BatchID <> -1 Then
                    AainAtstgQuantity = GetAvailableBatchQuantity(BatchID)
                    AainAtstgPricePer = GetBatchPricePer(BatchID)

                    ' E.g. a batch holding 10 and a request of 4 gives 6 left: one row of -4 and
                    ' the batch stays open. A request of 12 against that batch writes -10, empties
                    ' it, and carries 2 on to the next oldest batch.
                    BatchTransactionQty = AainAtstgQuantity - Quantity
                    If BatchTransactionQty > 0 Then
                        TransactionQty = Quantity * -1
                        MarkBatch = False
                    ElseIf BatchTransactionQty <= 0 Then
                        TransactionQty = AainAtstgQuantity * -1
                        MarkBatch = True
                    End If
                    'Set Price to a positive number
                    Price = System.Math.Abs(TransactionQty) * AainAtstgPricePer

                    ' The adjustment row is added before the batch is marked, so
                    ' MarkBatchAsEmptied also closes this new row and the emptied batch has no
                    ' open rows left.
                    Call InsertInventoryRow(Me.mLocationID, BatchID, TransTypeID, Now, UPC, Me.GetUPCDescription(UPC), Me.GetUPCUnitOfMeasure(UPC), TransactionQty, Price, "N")

                    If MarkBatch Then
                        MarkBatchAsEmptied(BatchID)
                    End If
                    TransactionTotalPrice += Price
                    ' TransactionQty is negative, so this reduces the amount still to take.
                    Quantity += TransactionQty
                Else
                    ' No open batch remains; whatever part of the request is still unmet is not
                    ' recorded anywhere.
                    Quantity = 0 'terminate loop
                End If
            End While
            Return TransactionTotalPrice
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Applies the given filter expression and sort to the UPC list of a fresh copy; empty strings
    ''' clear them, so the default call returns every UPC unsorted.
    ''' </summary>
    Public Function UpcPluSearch(Optional ByVal Filter As String = "", Optional ByVal Sort As String = "") As DataView
        Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
        Dim dv As DataView = ds.CVBUPCs.DefaultView
        If Filter.Length > 0 Then
            dv.RowFilter = Filter
        Else
            dv.RowFilter = ""
        End If
        If Sort.Length > 0 Then
            dv.Sort = Sort
        Else
            dv.Sort = ""
        End If
        ' The same filtered, sorted view is returned, and it belongs to the copy, so edits through
        ' it do not reach the working dataset.
        Return (ds.CVBUPCs.DefaultView)
    End Function

    ''' <summary>
    ''' Grid layout for inventory rows; MappingName must equal the bound table's name
    ''' ("CVBInventory") for the DataGrid to use these columns, and ReadOnly stops edits in the
    ''' grid.
    ''' </summary>
    Public Function UpcPluInStockTableStyle() As DataGridTableStyle
        Dim ts As New DataGridTableStyle
        ts.RowHeadersVisible = False
        ts.ReadOnly = True
        ts.MappingName = "CVBInventory"

        Dim upcPluCodeCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        upcPluCodeCol.MappingName = Me.mDS.CVBInventory.UPCCdColumn.ColumnName
        upcPluCodeCol.HeaderText = "UPC / PLU Code"
        upcPluCodeCol.Width = 150
        upcPluCodeCol.NullText = String.Empty
        ts.GridColumnStyles.Add(upcPluCodeCol)

        Dim UOMCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        UOMCol.MappingName = Me.mDS.CVBInventory.UnitOfMeasureCDColumn.ColumnName
        UOMCol.HeaderText = "UOM"
        UOMCol.Width = 100
        UOMCol.NullText = String.Empty
        ts.GridColumnStyles.Add(UOMCol)

        Dim DescriptionCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        DescriptionCol.MappingName = Me.mDS.CVBInventory.UpcDescriptionColumn.ColumnName
        DescriptionCol.HeaderText = "Description"
        DescriptionCol.Width = 300
        DescriptionCol.NullText = String.Empty
        ts.GridColumnStyles.Add(DescriptionCol)

        Return ts
    End Function

    ''' <summary>
    ''' Two-column layout, description then code, applied only when the grid is bound to the
    ''' AllowableUPCs table.
    ''' </summary>
    Public Function UpcPluDescTableStyle() As DataGridTableStyle
        Dim ts As New DataGridTableStyle
        ts.RowHeadersVisible = False
        ts.ReadOnly = True
        ts.MappingName = "AllowableUPCs"

        Dim DescriptionCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        DescriptionCol.MappingName = mDS.AllowableUPCs.UPCDESCRIPTIONColumn.ColumnName
        DescriptionCol.HeaderText = "Description"
        DescriptionCol.Width = 405
        DescriptionCol.NullText = String.Empty
        ts.GridColumnStyles.Add(DescriptionCol)

        Dim upcPluCodeCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        upcPluCodeCol.MappingName = mDS.AllowableUPCs.UPCCDColumn.ColumnName
        upcPluCodeCol.HeaderText = "UPC / PLU Code"
        upcPluCodeCol.Width = 150
        upcPluCodeCol.NullText = String.Empty
        upcPluCodeCol.Alignment = HorizontalAlignment.Right
        ts.GridColumnStyles.Add(upcPluCodeCol)

        Return ts
    End Function

    ''' <summary>
    ''' Layout for the CVBUPCs table, which is what UpcPluSearch returns a view of.
    ''' </summary>
    Public Function UpcPluSearchTableStyle() As DataGridTableStyle
        Dim ts As New DataGridTableStyle
        ts.RowHeadersVisible = False
        ts.ReadOnly = True
        ts.MappingName = "CVBUPCs"

        Dim upcPluCodeCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        upcPluCodeCol.MappingName = mDS.CVBUPCs.UPCCDColumn.ColumnName
        upcPluCodeCol.HeaderText = "UPC / PLU Code"
        upcPluCodeCol.Width = 150
        upcPluCodeCol.NullText = String.Empty
        upcPluCodeCol.Alignment = HorizontalAlignment.Right
        ts.GridColumnStyles.Add(upcPluCodeCol)

        Dim UOMCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        UOMCol.MappingName = mDS.CVBUPCs.UNITOFMEASURECDColumn.ColumnName
        UOMCol.HeaderText = "UOM"
        UOMCol.Width = 100
        UOMCol.NullText = String.Empty
        ts.GridColumnStyles.Add(UOMCol)

        Dim DescriptionCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        DescriptionCol.MappingName = mDS.CVBUPCs.UPCDESCRIPTIONColumn.ColumnName
        DescriptionCol.HeaderText = "Description"
        DescriptionCol.Width = 300
        DescriptionCol.NullText = String.Empty
        ts.GridColumnStyles.Add(DescriptionCol)

        Return ts
    End Function

    ''' <summary>
    ''' Builds a view of open receipts on a copy in which each receipt's Quantity and Price are
    ''' replaced by what its batch still holds, so one row per batch shows its current balance.
    ''' </summary>
    Public Function CVBInventoryByBatch() As DataView
        Try
            Dim AvailableQuantity As Double
            Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
            Dim dv As DataView = ds.CVBInventory.DefaultView
            dv.RowFilter = "TRANSACTIONTYPEID = '02' and ISEMPTY LIKE 'N'"
            dv.Sort = "BATCHID asc"
            If dv.Count > 0 Then
                For Each drv As DataRowView In dv
                    Dim drBatch As dsInventory.CVBInventoryRow = CType(drv.Row, dsInventory.CVBInventoryRow)
                    ' The balance is read from the working dataset, not the copy, so quantities
                    ' rewritten earlier in this loop never feed into later sums.
                    AvailableQuantity = GetAvailableBatchQuantity(CInt(drBatch.BatchID))
                    Dim drMaster As dsInventory.CVBInventoryRow = CType(ds.CVBInventory.Rows.Find(drBatch.KeyIndex), dsInventory.CVBInventoryRow)
                    drMaster.Quantity = AvailableQuantity
                    ' Price becomes remaining quantity times unit price, e.g. 6 left at 2.50 gives
                    ' 15.00; changing Quantity and Price does not move rows, since the filter and
                    ' sort use other columns.
                    drMaster.Price = AvailableQuantity * drMaster.PricePerQuantity
                Next
            End If
            ' This is the same view iterated above, so the caller gets it already filtered to open
            ' receipts and sorted by batch.
            Return ds.CVBInventory.DefaultView
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Grid layout matching the rows from CVBInventoryByBatch, with dates as MM/dd/yyyy and money
    ''' columns in the current culture's currency format.
    ''' </summary>
    Public Function InventoryByBatchTableStyle() As DataGridTableStyle
        Dim ts As New DataGridTableStyle
        ts.RowHeadersVisible = False
        ts.ReadOnly = True
        ts.MappingName = "CVBInventory"
        Dim BatchCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        BatchCol.MappingName = Me.mDS.CVBInventory.BatchIDColumn.ColumnName
        BatchCol.HeaderText = "Batch ID " & Chr(3)
        BatchCol.Width = 70
        BatchCol.NullText = String.Empty
        BatchCol.Alignment = HorizontalAlignment.Right
        ts.GridColumnStyles.Add(BatchCol)

        Dim TDateCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        TDateCol.MappingName = Me.mDS.CVBInventory.TransactionDateColumn.ColumnName
        TDateCol.HeaderText = "Date "
        TDateCol.Width = 120
        TDateCol.NullText = String.Empty
        TDateCol.Format = "MM/dd/yyyy"
        TDateCol.Alignment = HorizontalAlignment.Center
        ts.GridColumnStyles.Add(TDateCol)

        Dim upcPluCodeCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        upcPluCodeCol.MappingName = mDS.CVBInventory.UPCCdColumn.ColumnName
        upcPluCodeCol.HeaderText = "UPC/PLU " & Chr(3)
        upcPluCodeCol.Width = 150
        upcPluCodeCol.NullText = String.Empty
        upcPluCodeCol.Alignment = HorizontalAlignment.Right
        ts.GridColumnStyles.Add(upcPluCodeCol)

        Dim DescriptionCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        DescriptionCol.MappingName = Me.mDS.CVBInventory.UpcDescriptionColumn.ColumnName
        DescriptionCol.HeaderText = "Description"
        DescriptionCol.Width = 170
        DescriptionCol.NullText = String.Empty
        ts.GridColumnStyles.Add(DescriptionCol)

        Dim UOMCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        UOMCol.MappingName = Me.mDS.CVBInventory.UnitOfMeasureCDColumn.ColumnName
        UOMCol.HeaderText = "UOM " & Chr(3)
        UOMCol.Width = 50
        UOMCol.NullText = String.Empty
        UOMCol.Alignment = HorizontalAlignment.Right
        ts.GridColumnStyles.Add(UOMCol)

        Dim QuantityCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        QuantityCol.MappingName = Me.mDS.CVBInventory.QuantityColumn.ColumnName
        QuantityCol.HeaderText = "Qty/Weight " & Chr(3)
        QuantityCol.Width = 75
        QuantityCol.NullText = String.Empty
        QuantityCol.Format = "0.00"
        QuantityCol.Alignment = HorizontalAlignment.Right
        ts.GridColumnStyles.Add(QuantityCol)

        Dim PricePriceCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        PricePriceCol.MappingName = Me.mDS.CVBInventory.PriceColumn.ColumnName
        PricePriceCol.HeaderText = "Total Price " & Chr(3)
        PricePriceCol.Width = 75
        PricePriceCol.NullText = String.Empty
        PricePriceCol.Format = "c"
        PricePriceCol.Alignment = HorizontalAlignment.Right
        ts.GridColumnStyles.Add(PricePriceCol)

        Dim PricePerQttyCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        PricePerQttyCol.MappingName = Me.mDS.CVBInventory.PricePerQuantityColumn.ColumnName
        PricePerQttyCol.HeaderText = "Price per " & Chr(3)
        PricePerQttyCol.Width = 70
        PricePerQttyCol.NullText = String.Empty
        PricePerQttyCol.Format = "c"
        PricePerQttyCol.Alignment = HorizontalAlignment.Right
        ts.GridColumnStyles.Add(PricePerQttyCol)

        Dim KeyIndexCol As DataGridTextBoxColumn = New DataGridTextBoxColumn()
        KeyIndexCol.MappingName = Me.mDS.CVBInventory.KeyIndexColumn.ColumnName
        KeyIndexCol.HeaderText = ""
        ' Zero width keeps the key column in the grid so a selected row's key can still be read,
        ' without showing it.
        KeyIndexCol.Width = 0
        KeyIndexCol.NullText = String.Empty
        ts.GridColumnStyles.Add(KeyIndexCol)

        Return ts
    End Function

    ''' <summary>
    ''' One report row per open receipt, sorted by batch, numbered from 1, with the batch's unit
    ''' price as the listed price; "{All}" drops the UPC condition.
    ''' </summary>
    Public Function ReportPriceList(ByVal UPC As String) As DataSet
        Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
        Dim dsReport As New dsInventoryReports
        Dim dv As DataView = ds.CVBInventory.DefaultView
        Dim dr As dsInventory.CVBInventoryRow
        Dim drReport As dsInventoryReports.PriceListReportRow
        Dim i As Integer = 0

        ' "{All}" is the value that means every UPC; any other value is placed directly into the
        ' filter expression.
        If UPC = "{All}" Then
            dv.RowFilter = "TRANSACTIONTYPEID = '02' and ISEMPTY LIKE 'N'"
        Else
            dv.RowFilter = "UPCCD = " & UPC & " and TRANSACTIONTYPEID = '02' and ISEMPTY LIKE 'N'"
        End If
        dv.Sort = "BATCHID asc"
        If dv.Count > 0 Then
            For Each drv As DataRowView In dv
                dr = CType(drv.Row, dsInventory.CVBInventoryRow)
                drReport = dsReport.PriceListReport.NewPriceListReportRow
                i += 1
                drReport.RowIndex = i
                drReport.BatchID = dr.BatchID
                drReport.UPCPLU = dr.UPCCd
                drReport.Description = dr.UpcDescription
                drReport.Price = dr.PricePerQuantity
                drReport.UOM = dr.UnitOfMeasureCD
                dsReport.PriceListReport.AddPriceListReportRow(drReport)
            Next
        End If
        ds = Nothing
        Return dsReport
    End Function

    ''' <summary>
    ''' Lists each open receipt with the quantity its batch still holds, numbered from 1 in batch
    ''' order; "{All}" includes every UPC.
    ''' </summary>
    Public Function ReportCurrentInventory(ByVal UPC As String) As DataSet
        Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
        Dim dsReport As New dsInventoryReports
        Dim dv As DataView = ds.CVBInventory.DefaultView
        Dim dr As dsInventory.CVBInventoryRow
        Dim drv As DataRowView
        Dim drReport As dsInventoryReports.CurrentInventoryReportRow
        Dim currentQty As Double
        Dim i As Integer = 0

        If UPC = "{All}" Then
            dv.RowFilter = "TRANSACTIONTYPEID = '02' and ISEMPTY LIKE 'N'"
        Else
            dv.RowFilter = "UPCCD = " & UPC & " and TRANSACTIONTYPEID = '02' and ISEMPTY LIKE 'N'"
        End If
        dv.Sort = "BATCHID asc"
        If dv.Count > 0 Then
            For Each drv In dv
                dr = CType(drv.Row, dsInventory.CVBInventoryRow)
                currentQty = GetAvailableBatchQuantity(CInt(dr.BatchID))
                drReport = dsReport.CurrentInventoryReport.NewCurrentInventoryReportRow
                i += 1
                drReport.RowIndex = i
                drReport.BatchID = dr.BatchID
                drReport.UPCPLU = dr.UPCCd
                drReport.Description = dr.UpcDescription
                ' Formatting to a short date and parsing it back drops the time of day from the
                ' received date.
                drReport.ReceivedDate = CDate(dr.TransactionDate.ToShortDateString)
                drReport.RemainingQuantity = currentQty
                drReport.PricePerQuantity = dr.PricePerQuantity
                dsReport.CurrentInventoryReport.AddCurrentInventoryReportRow(drReport)
            Next
        End If
        ds = Nothing
        Return dsReport
    End Function

    ''' <summary>
    ''' For each batch received within the date range, reports the received quantity, what was
    ''' distributed ('10'), what was adjusted, and what is left; emptied rows are counted too, since
    ''' no IsEmpty condition is applied here.
    ''' </summary>
    Public Function ReportInventoryBalances(ByVal UPC As String, ByVal StartDate As Date, ByVal EndDate As Date) As DataSet
        Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
        Dim dsReport As New dsInventoryReports
        Dim dv As DataView = ds.CVBInventory.DefaultView
        Dim dr As dsInventory.CVBInventoryRow
        Dim drv As DataRowView
        Dim drReport As dsInventoryReports.InventoryBalancesReportRow
        Dim filter As String
        Dim counter As Integer = 0

        If UPC = "{All}" Then
            ' The end bound is the day after EndDate with a strict less-than, so rows at any time
            ' on EndDate itself are included.
            filter = String.Format("TRANSACTIONDATE >= #{0:d}#", StartDate) & _
                String.Format(" and TRANSACTIONDATE < #{0:d}#", EndDate.AddDays(1))
        Else
            filter = "UPCCD = " & UPC & String.Format(" and TRANSACTIONDATE >= #{0:d}#", StartDate) & _
                String.Format(" and TRANSACTIONDATE < #{0:d}#", EndDate.AddDays(1))
        End If

        dv.Sort = "BATCHID asc"
        ' dv is this same default view, so setting the filter through the table also changes what
        ' dv returns; the later loops rely on this to re-filter dv per batch.
        ds.CVBInventory.DefaultView.RowFilter = filter & " and TRANSACTIONTYPEID = '02'"
        If dv.Count > 0 Then
            For Each drv In dv
                dr = CType(drv.Row, dsInventory.CVBInventoryRow)
                drReport = dsReport.InventoryBalancesReport.NewInventoryBalancesReportRow
                counter += 1
                drReport.RowIndex = counter
                drReport.BatchID = dr.BatchID
                drReport.UPCPLU = dr.UPCCd
                If Not dr.IsUpcDescriptionNull() Then
                    drReport.Description = dr.UpcDescription
                Else
                    drReport.Description = ""
                End If

                drReport.ReceivedDate = CDate(dr.TransactionDate.ToShortDateString)
                drReport.BeginningQuantity = dr.Quantity
                dsReport.InventoryBalancesReport.AddInventoryBalancesReportRow(drReport)
            Next
        End If

        Dim Qty As Double
        ' Distributions are stored as negative quantities, so absolute values are summed to get a
        ' positive redeemed amount; only those dated inside the range count.
        For Each drReport In dsReport.InventoryBalancesReport.Rows
            ds.CVBInventory.DefaultView.RowFilter = filter & " and TRANSACTIONTYPEID = '10' and " & _
                "BATCHID = " & CStr(drReport.BatchID)
            Qty = 0
            If dv.Count > 0 Then
                For Each drv In dv
                    dr = CType(drv.Row, dsInventory.CVBInventoryRow)
                    Qty += System.Math.Abs(dr.Quantity)
                Next
            End If
            drReport.RedeemedQuantity = Qty
        Next

        ' Every other type except orders and receipts counts as an adjustment, again as absolute
        ' values within the date range.
        For Each drReport In dsReport.InventoryBalancesReport.Rows
            ds.CVBInventory.DefaultView.RowFilter = filter & " and TRANSACTIONTYPEID not = '10' and " & _
                "TRANSACTIONTYPEID not = '01' and TRANSACTIONTYPEID not = '02' and " & _
                "BATCHID = " & CStr(drReport.BatchID)
            Qty = 0
            If dv.Count > 0 Then
                For Each drv In dv
                    dr = CType(drv.Row, dsInventory.CVBInventoryRow)
                    Qty += System.Math.Abs(dr.Quantity)
                Next
            End If
            drReport.AdjustedQuantity = Qty
        Next

        ' Current quantity is what was received minus both outflows, e.g. 20 received, 5 redeemed
        ' and 3 adjusted give 12.
        For Each drReport In dsReport.InventoryBalancesReport.Rows
            drReport.CurrentQuantity = drReport.BeginningQuantity - _
                (drReport.RedeemedQuantity + drReport.AdjustedQuantity)
        Next
        ds = Nothing
        Return dsReport
    End Function

    ''' <summary>
    ''' Lists rows in the date range of every type except '10' and '01', one report row each with
    ''' its type description and signed quantity; receipts ('02') are among the rows listed.
    ''' </summary>
    Public Function ReportInventoryAdjustments(ByVal UPC As String, ByVal StartDate As Date, ByVal EndDate As Date) As DataSet
        Dim ds As dsInventory = CType(Me.mDS.Copy, dsInventory)
        Dim dsReport As New dsInventoryReports
        Dim dv As DataView = ds.CVBInventory.DefaultView
        Dim dr As dsInventory.CVBInventoryRow
        Dim drReport As dsInventoryReports.InventoryAdjustmentsReportRow
        Dim filter As String
        Dim counter As Integer = 0

        If UPC = "{All}" Then
            filter = String.Format("TRANSACTIONDATE >= #{0:d}#", StartDate) & _
                String.Format(" and TRANSACTIONDATE < #{0:d}#", EndDate.AddDays(1))
        Else
            filter = "UPCCD = " & UPC & String.Format(" and TRANSACTIONDATE >= #{0:d}#", StartDate) & _
                String.Format(" and TRANSACTIONDATE < #{0:d}#", EndDate.AddDays(1))
        End If

        dv.Sort = "BATCHID asc"
        dv.RowFilter = filter & " and TRANSACTIONTYPEID not = '10' and TRANSACTIONTYPEID not = '01'"
        ' This second sort replaces the batch sort above, so report rows are numbered in date
        ' order.
        dv.Sort = "TRANSACTIONDATE asc"
        If dv.Count > 0 Then
            For Each drv As DataRowView In dv
                dr = CType(drv.Row, dsInventory.CVBInventoryRow)
                drReport = dsReport.InventoryAdjustmentsReport.NewInventoryAdjustmentsReportRow
                counter += 1
                drReport.RowIndex = counter
                drReport.BatchID = dr.BatchID
                drReport.UPCPLU = dr.UPCCd
                drReport.Description = dr.UpcDescription
                drReport.TransactionType = GetTransactionTypeDescription(dr.TransactionTypeID)
                drReport.AdjustmentDate = CDate(dr.TransactionDate.ToShortDateString)
                drReport.Quantity = dr.Quantity
                dsReport.InventoryAdjustmentsReport.AddInventoryAdjustmentsReportRow(drReport)
            Next
        End If

        ds = Nothing
        ' Only the report table's default view is re-sorted by batch then date; RowIndex values
        ' keep the date order they were given.
        dsReport.InventoryAdjustmentsReport.DefaultView.Sort = "BATCHID, ADJUSTMENTDATE asc"
        Return dsReport
    End Function

    ''' <summary>
    ''' Writes every flagged inventory row to DirectDistributionInventory: "I" rows are inserted,
    ''' "U" rows updated and "D" rows deleted by key, and each saved row's flag is then cleared.
    ''' </summary>
    Public Sub Save()
        Try
            Dim stmt, strBatchId As String
            Dim user As String = DBHelper.User
            ' A blank database user is recorded as BATCHUSER in the audit columns.
            If user.Trim.Length = 0 Then
                user = "BATCHUSER"
            End If
            ' Leaves the working table's default view unfiltered and unsorted after the read
            ' helpers have sorted it.
            mDS.CVBInventory.DefaultView.RowFilter = ""
            mDS.CVBInventory.DefaultView.Sort = ""
            For Each dr As dsInventory.CVBInventoryRow In mDS.CVBInventory.Rows
                If dr.ModificationFlag = "I" Then
                    ' The key is chosen on the server as the table's highest KeyIndex plus one,
                    ' which replaces the temporary local key.
                    stmt = "declare @id int set @id = (Select isnull(Max(KeyIndex), 0) + 1 From DirectDistributionInventory) " & vbCrLf
                    If dr.TransactionTypeID = Me.AsReceive Then
                        ' A receipt opens a new batch numbered one past the highest BatchID in the
                        ' table; every other row keeps the batch it was drawn from.
                        stmt += "declare @batchid int set @batchid = (Select isnull(Max(BatchID), 0) + 1 From DirectDistributionInventory) " & vbCrLf
                        strBatchId = "@batchid"
                    Else
                        strBatchId = CStr(dr.BatchID)
                    End If

                    stmt = stmt & "insert into DirectDistributionInventory " & _
                        "(KeyIndex, LocationID, BatchID, TransactionTypeID, TransactionDate, " & _
                        "Quantity, UpcCD, Price, PricePerQuantity, IsEmpty, CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm) " & _
                        "values (@id, " & CStr(dr.LocationID) & ", " & strBatchId & ", " & _
                        "'" & Replace(dr.TransactionTypeID, "'", "''") & "', '" & dr.TransactionDate.ToString & "', " & _
                        CStr(dr.Quantity) & ", '" & Replace(dr.UPCCd, "'", "''") & "', "

                    If dr.IsPriceNull Then
                        stmt += "null, "
                    Else
                        stmt += CStr(dr.Price) & ", "
                    End If

                    If dr.IsPricePerQuantityNull Then
                        stmt += "null, "
                    Else
                        stmt += CStr(dr.PricePerQuantity) & ", "
                    End If

                    stmt = stmt & "'" & Replace(dr.IsEmpty, "'", "''") & "', '" & Replace(user, "'", "''") & "', getdate(), '" & Replace(user, "'", "''") & "', getdate() )"
                    stmt += " select @id"

                    'get back keyindex and batchid- in case the receive transaction created a new batch.
                    dr.KeyIndex = CLng(DBHelper.ExecuteScalar(stmt))
                    dr.BatchID = CLng(DBHelper.ExecuteScalar("select batchid from dbo.directdistributioninventory where keyindex=" & CStr(dr.KeyIndex)))
                    ' A blank flag means the row matches the database, so a later Save skips it;
                    ' if a statement fails, rows not yet reached keep their flags for the next
                    ' Save.
                    dr.ModificationFlag = " "

                ElseIf dr.ModificationFlag = "U" Then
                    ' Every column is rewritten from the row, with the key as the only match
                    ' condition.
                    stmt = "Update DirectDistributionInventory Set "
                    stmt += "LocationID = " & CStr(dr.LocationID) & ", "
                    stmt += "BatchID = " & CStr(dr.BatchID) & ", "
                    stmt += "TransactionTypeID = '" & Replace(dr.TransactionTypeID, "'", "''") & "', "
                    stmt += "TransactionDate = '" & dr.TransactionDate.ToString & "', "
                    stmt += "Quantity = " & CStr(dr.Quantity) & ", "
                    stmt += "UpcCD = '" & Replace(dr.UPCCd.Trim, "'", "''") & "', "
                    stmt += "Price = "
                    If dr.IsPriceNull Then
                        stmt += "null, "
                    Else
                        stmt += CStr(dr.Price) & ", "
                    End If
                    stmt += "PricePerQuantity = "
                    If dr.IsPricePerQuantityNull Then
                        stmt += "null, "
                    Else
                        stmt += CStr(dr.PricePerQuantity) & ", "
                    End If
                    stmt += "IsEmpty = '" & Replace(dr.IsEmpty, "'", "''") & "', "
                    stmt += "ModifyUserID = '" & Replace(user, "'", "''") & "', "
                    stmt += "ModifyDtTm = getdate() "
                    stmt += "Where KeyIndex = " & CStr(dr.KeyIndex)

                    DBHelper.ExecuteNonQuery(stmt)
                    dr.ModificationFlag = " "

                ElseIf dr.ModificationFlag = "D" Then
                    ' The database row is removed first, then the local row is deleted.
                    stmt = "Delete From DirectDistributionInventory Where KeyIndex = " & CStr(dr.KeyIndex)
                    DBHelper.ExecuteNonQuery(stmt)

                    dr.Delete()
                End If
            Next

        Finally
            ' The connection is closed only when DBHelper reports no transaction in progress, so
            ' an open transaction keeps its connection; there is no Catch, so errors reach the
            ' caller after this runs.
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub
End Class
