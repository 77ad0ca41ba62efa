' Keeps an in-memory typed dataset of redeemed food items and active UPCs, and writes both to the
' database. Insert methods look up each scanned UPC in the ActiveUPCs table for its distribution
' item, description, package data and price, then add a RedeemedItems row flagged "I". Flag "I"
' marks rows that SaveRedeemedItems and SaveActiveUPCs still have to write, so edits that call
' AcceptChanges never affect what gets saved. Every UPC lookup first turns the code into a whole
' number, so leading zeros never affect a match.
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.FoodInstruments
Imports System.Windows.Forms
Public Class RedeemedFoodItems
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Supplies the error message text added when a UPC or redeemed item cannot be found.
    ''' </summary>
    Private mResourceManager As New ResourceManager()

    ''' <summary>
    ''' The dataset is supplied by the caller and shared with it; every method reads and changes
    ''' this one instance.
    ''' </summary>
    Private ds As dsRedeemedFoodItems
    Public Property DataSet() As dsRedeemedFoodItems
        Get
            Return ds
        End Get
        Set(ByVal Value As dsRedeemedFoodItems)
            ds = Value
        End Set
    End Property


    ''' <summary>
    ''' The caller's dataset is used as it is, with no copy, so rows added here appear in the
    ''' caller's dataset at once.
    ''' </summary>
    Public Sub New(ByVal RedeemedFoodItemsDataset As dsRedeemedFoodItems)
        MyBase.New()
        ds = RedeemedFoodItemsDataset
    End Sub

    ''' <summary>
    ''' Returns the table's shared DefaultView, so a filter or sort stays in place for later
    ''' callers. An empty argument leaves the earlier value unchanged rather than clearing it.
    ''' </summary>
    Public Function RedeemedItems(Optional ByVal Filter As String = "", Optional ByVal Sort As String = "") As DataView

        Dim dv As DataView = ds.RedeemedItems.DefaultView

        If Filter.Length > 0 Then
            dv.RowFilter = Filter
        End If
        If Sort.Length > 0 Then
            dv.Sort = Sort
        End If
        Return dv

    End Function

    ''' <summary>
    ''' Same shared-view rule as RedeemedItems. After ActiveUPCs("upc='7'"), a later ActiveUPCs()
    ''' still shows only UPC 7 until another filter is set.
    ''' </summary>
    Public Function ActiveUPCs(Optional ByVal Filter As String = "", Optional ByVal Sort As String = "") As DataView

        Dim dv As DataView = ds.ActiveUPCs.DefaultView

        If Filter.Length > 0 Then
            dv.RowFilter = Filter
        End If
        If Sort.Length > 0 Then
            dv.Sort = Sort
        End If
        Return dv

    End Function

    ''' <summary>
    ''' Builds the grid layout for the RedeemedItems table. The MappingName must match the table
    ''' name or the grid ignores this style.
    ''' </summary>
    Public Function RedeemedItemsTableStyle() As DataGridTableStyle

        Dim dgts As New DataGridTableStyle
        dgts.RowHeadersVisible = False

        dgts.ReadOnly = True

        dgts.MappingName = "RedeemedItems"

        ' Create DataGridTextBoxColumn objects
        Dim hiddenUPCTextColumn As New DataGridTextBoxColumn
        ' The column order decides grid column indexes: 0 is UPC, 1 is RedeemedItemID, 2 is
        ' description and 3 is quantity.
        Dim hiddenRedeemedItemIdColumn As New DataGridTextBoxColumn
        Dim upcDescTextColumn As New DataGridTextBoxColumn
        Dim redeemQtyTextColumn As New DataGridTextBoxColumn

        ' Hidden UPC column
        hiddenUPCTextColumn.MappingName = ds.RedeemedItems.UPCColumn.ColumnName
        hiddenUPCTextColumn.HeaderText = ""
        ' A width of zero keeps the UPC in the grid's column set without showing it.
        hiddenUPCTextColumn.Width = 0
        hiddenUPCTextColumn.NullText = String.Empty
        dgts.GridColumnStyles.Add(hiddenUPCTextColumn)

        ' Hidden RedeemedItemId column
        hiddenRedeemedItemIdColumn.MappingName = ds.RedeemedItems.RedeemedItemIDColumn.ColumnName
        hiddenRedeemedItemIdColumn.HeaderText = ""
        ' Hidden the same way, so the row's ID is still in the grid's data while not on screen.
        hiddenRedeemedItemIdColumn.Width = 0
        hiddenRedeemedItemIdColumn.NullText = String.Empty
        dgts.GridColumnStyles.Add(hiddenRedeemedItemIdColumn)

        ' UPC Description column
        upcDescTextColumn.MappingName = ds.RedeemedItems.UpcDescriptionColumn.ColumnName
        upcDescTextColumn.HeaderText = "Description"
        upcDescTextColumn.Width = 275
        upcDescTextColumn.NullText = String.Empty
        dgts.GridColumnStyles.Add(upcDescTextColumn)

        ' Redeemed Qty column
        redeemQtyTextColumn.MappingName = ds.RedeemedItems.RedeemedQtyColumn.ColumnName
        redeemQtyTextColumn.HeaderText = "Redeemed Qty"
        redeemQtyTextColumn.Width = 80
        redeemQtyTextColumn.NullText = String.Empty
        dgts.GridColumnStyles.Add(redeemQtyTextColumn)

        Return dgts

    End Function

    ''' <summary>
    ''' Used to load data passed by Farmers Market Newly Created 
    ''' </summary>
    ''' <param name="foodInstrumentID"></param>
    ''' <param name="redeemedQty"></param>
    ''' <param name="distributionItemID"></param>
    ''' <param name="upcDescription"></param>
    ''' <param name="UPC"></param>
    ''' <param name="upcPackageSizeUnits"></param>
    ''' <param name="purchaseDate"></param>
    ''' <param name="paidAmt"></param>
    ''' <param name="InvLocationID"></param>
    Public Sub InsertRedeemedItemsRow(ByVal foodInstrumentID As Integer, ByVal redeemedQty As Double,
                                 ByVal distributionItemID As Integer, ByVal upcDescription As String, ByVal UPC As String,
                                              ByVal upcPackageSizeUnits As Double, ByVal purchaseDate As Date, ByVal paidAmt As Double, ByVal InvLocationID As Integer)

        Dim newRedeemedItem As dsRedeemedFoodItems.RedeemedItemsRow = ds.RedeemedItems.NewRedeemedItemsRow
        ' Temporary local ID, unique only inside the dataset. SaveRedeemedItems writes a
        ' database-issued ID in its place.
        newRedeemedItem.RedeemedItemID = GetMaxPlus1InDataset()
        newRedeemedItem.FoodInstrumentID = foodInstrumentID
        newRedeemedItem.RedeemedQty = redeemedQty
        newRedeemedItem.DistributionItemID = distributionItemID
        newRedeemedItem.UpcDescription = upcDescription
        ' The round trip through Int64 drops leading zeros, so "00012345" becomes "12345". A
        ' non-numeric code throws here, before the row is added.
        newRedeemedItem.UPC = Convert.ToInt64(UPC).ToString
        newRedeemedItem.UpcPackageSizeUnits = upcPackageSizeUnits
        newRedeemedItem.PurchaseDate = purchaseDate
        newRedeemedItem.PaidAmount = paidAmt
        ' Marks the row for SaveRedeemedItems; rows with any other flag are skipped when saving.
        newRedeemedItem.Flag = "I"
        newRedeemedItem.InventoryLocationID = InvLocationID
        ds.RedeemedItems.AddRedeemedItemsRow(newRedeemedItem)

    End Sub

    ''' <summary>
    ''' Adds a row using only the UPC: all item details come from ActiveUPCs. Errors are gathered
    ''' into Rules and thrown as one BusinessObjectException, unless mGettingReciept is True. In
    ''' that case they are dropped and no row is added.
    ''' </summary>
    Public Sub InsertRedeemedItemsRow(ByVal InvLocationID As Integer, ByVal foodInstrumentID As Integer, ByVal redeemedQty As Double,
                              ByVal UPC As String, Optional ByVal itemWeight As Double = 0, Optional ByVal Description As String = "", Optional ByVal mGettingReciept As Boolean = False)
        Dim be As New Rules
        Try

            Try
                Dim RedeemedItem As dsRedeemedFoodItems.RedeemedItemsRow = ds.RedeemedItems.NewRedeemedItemsRow
                Dim dv As DataView
                Dim dId As Integer
                Dim price As Double
                Dim descr As String
                Dim pkgSize As Double
                Dim uom As String
                ' The UPC is made numeric here too, so the filter matches the stored form whatever
                ' leading zeros were scanned.
                dv = ActiveUPCs("upc='" & Convert.ToInt64(UPC) & "'", "")
                If dv.Count > 0 Then
                    dId = Convert.ToInt32(dv(0)("DistributionItemID"))
                    descr = Convert.ToString(dv(0)("UpcDescription"))
                    pkgSize = Convert.ToDouble(dv(0)("UpcPackageSizeUnits"))
                    uom = Convert.ToString(dv(0)("UOM"))
                    price = 0
                    RedeemedItem.RedeemedItemID = GetMaxPlus1InDataset()
                    RedeemedItem.FoodInstrumentID = foodInstrumentID
                    ' The quantity is counted in units. With redeemedQty 2 and PackageQty 6, the
                    ' stored quantity is 12. A null PackageQty keeps 2.
                    If dv(0)("PackageQty") IsNot DBNull.Value Then
                        RedeemedItem.RedeemedQty = redeemedQty * Convert.ToDouble(dv(0)("PackageQty"))
                    Else
                        RedeemedItem.RedeemedQty = redeemedQty
                    End If

                    RedeemedItem.DistributionItemID = dId
                    RedeemedItem.UpcDescription = descr
                    RedeemedItem.UPC = Convert.ToInt64(UPC).ToString
                    RedeemedItem.UpcPackageSizeUnits = pkgSize
                    RedeemedItem.UOM = uom
                    RedeemedItem.PurchaseDate = Date.Now
                    ' price is always 0 here, so this sets a starting amount of 0 that the PLU or
                    ' Price branch below may replace.
                    RedeemedItem.PaidAmount = price * redeemedQty
                    RedeemedItem.Description = Description
                    RedeemedItem.InventoryLocationID = InvLocationID
                    ' For a PLU item, redeemedQty is read as cents: 250 gives 2.50. Otherwise
                    ' Price times the unscaled quantity is used, so 3.49 times 2 gives 6.98. With
                    ' a null Price the amount stays 0.
                    If dv(0)("PluInd") = "Y" Then
                        RedeemedItem.PaidAmount = redeemedQty / 100
                    ElseIf dv(0)("Price") IsNot DBNull.Value Then
                        RedeemedItem.PaidAmount = Convert.ToDouble(dv(0)("Price")) * redeemedQty
                    End If
                    RedeemedItem.ItemWeight = itemWeight
                    RedeemedItem.Flag = "I"

                    ds.RedeemedItems.AddRedeemedItemsRow(RedeemedItem)
                Else
                    ' Unknown UPC: nothing is added, and the error is thrown from Finally unless
                    ' mGettingReciept is set.
                    be.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10591D), "", "")
                End If
            Catch ex As Exception
                ' Any failure while building the row, such as a non-numeric UPC, becomes a rule
                ' error, so callers always receive BusinessObjectException.
                be.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
            End Try

        Finally
            If be.Count > 0 AndAlso Not mGettingReciept Then
                Throw New BusinessObjectException(be)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Adds to the quantity of the row with this ID. An unknown ID is silently ignored.
    ''' </summary>
    Public Sub UpdateRedeemedQty(ByVal redeemedItemID As Integer, ByVal additionalRedeemedQty As Double)

        Dim FoodItem As dsRedeemedFoodItems.RedeemedItemsRow = ds.RedeemedItems.FindByRedeemedItemID(redeemedItemID)

        If Not FoodItem Is Nothing Then

            FoodItem.RedeemedQty += additionalRedeemedQty
            ' AcceptChanges only resets RowState. The Flag is untouched, so a new row keeps "I"
            ' and its added quantity is saved.
            ds.RedeemedItems.AcceptChanges()

        End If

    End Sub

    ''' <summary>
    ''' Returns the UPC's distribution item ID after adding to the quantity of the first redeemed
    ''' row with that UPC. If the UPC is not active, the exception thrown in Finally replaces the
    ''' return value, so the caller never receives 0 for that case.
    ''' </summary>
    Public Function UpdateRedeemedQty(ByVal UPC As String, ByVal additionalRedeemedQty As Double) As Integer
        Dim be As New Rules
        Try
            ' get batch# and dis item id
            Dim dv As DataView
            ' Must send in UPC rather than batchNum.  Oct 2018.  This created a bug where the wrong upc was redeemed.
            dv = ActiveUPCs("upc='" & Convert.ToInt64(UPC) & "'", "")
            Dim distributionItemID As Integer = 0
            If dv.Count() > 0 Then
                ' The active UPC exists but may not be redeemed yet. With no matching row, nothing
                ' changes and the ID is still returned.
                Dim redeemedRows() As DataRow = ds.RedeemedItems.Select("upc='" & Convert.ToInt64(UPC) & "'")
                distributionItemID = Convert.ToInt32(dv(0)("DistributionItemID"))
                Dim FoodItem As dsRedeemedFoodItems.RedeemedItemsRow = Nothing
                If redeemedRows.Length > 0 Then FoodItem = CType(redeemedRows(0), dsRedeemedFoodItems.RedeemedItemsRow)
                If Not FoodItem Is Nothing Then
                    FoodItem.RedeemedQty += additionalRedeemedQty
                    ds.RedeemedItems.AcceptChanges()
                End If
            Else
                be.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10591D), "", "")
            End If
            Return distributionItemID
        Catch ex As Exception
            be.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If be.Count > 0 Then
                Throw New BusinessObjectException(be)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes the row by its local ID, and raises an error when no row has that ID.
    ''' </summary>
    Public Sub DeleteFoodItemsRow(ByVal redeemedItemID As Integer)
        Dim be As New Rules
        Try
            Dim RedeemedItem As dsRedeemedFoodItems.RedeemedItemsRow = ds.RedeemedItems.FindByRedeemedItemID(redeemedItemID)
            If Not RedeemedItem Is Nothing Then
                ds.RedeemedItems.RemoveRedeemedItemsRow(RedeemedItem)
                ds.RedeemedItems.AcceptChanges()
            Else
                ' Reuses the UPC-not-found message, with the word "UPC" replaced by "redeemed item
                ' ID".
                be.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10591D).Replace("UPC", "redeemed item ID"), "", "")
            End If
        Catch ex As Exception
            be.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If be.Count > 0 Then
                Throw New BusinessObjectException(be)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Adds an active UPC flagged "I", so SaveActiveUPCs will try to insert it into the database.
    ''' </summary>
    Public Sub InsertActiveUpcRow(ByVal upcCd As String, ByVal listID As String, ByVal price As Double, ByVal desc As String, ByVal packageSize As Double, ByVal UOM As String, ByVal packageQty As Double)

        Dim newUpc As dsRedeemedFoodItems.ActiveUPCsRow = ds.ActiveUPCs.NewActiveUPCsRow
        newUpc.UPC = Convert.ToInt64(upcCd)
        newUpc.QuickBooksListID = listID
        newUpc.Price = price
        newUpc.UpcDescription = desc
        newUpc.PackageSize = packageSize
        newUpc.UOM = UOM
        newUpc.PackageQty = packageQty
        newUpc.Flag = "I"
        ds.ActiveUPCs.AddActiveUPCsRow(newUpc)

    End Sub

    ''' <summary>
    ''' Used only by SaveActiveUPCs, to drop rows whose UPC already exists in the database.
    ''' </summary>
    Private Sub DeleteActiveUPCRow(ByVal UPC As Long)
        Dim ActiveUPC As dsRedeemedFoodItems.ActiveUPCsRow = ds.ActiveUPCs.FindByUPC(UPC)

        If ActiveUPC IsNot Nothing Then
            ds.ActiveUPCs.RemoveActiveUPCsRow(ActiveUPC)
            ds.ActiveUPCs.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' For a known UPC, only the list ID and price change. desc, packageSize, UOM and packageQty
    ''' are used only when the UPC is new and a row flagged "I" is inserted.
    ''' </summary>
    Public Sub UpdateActiveUpcFromQuickBooks(ByVal upcCd As String, ByVal listID As String, ByVal price As Double, ByVal desc As String, ByVal packageSize As Double, ByVal UOM As String, ByVal packageQty As Double)

        Dim ActiveUpc As dsRedeemedFoodItems.ActiveUPCsRow
        ActiveUpc = ds.ActiveUPCs.FindByUPC(Convert.ToInt64(upcCd))
        If ActiveUpc IsNot Nothing Then
            'Update UPC Properties
            ActiveUpc.QuickBooksListID = listID
            ActiveUpc.Price = price

            ' Clears RowState without touching Flag, so an existing row is not queued for saving
            ' by this update.
            ds.ActiveUPCs.AcceptChanges()
        Else
            InsertActiveUpcRow(Convert.ToInt64(upcCd), listID, price, desc, packageSize, UOM, packageQty)
        End If
    End Sub


    Public Function GetActiveUpcQuickBookListID(ByVal upcCd As String) As String
        Dim ActiveUpc As dsRedeemedFoodItems.ActiveUPCsRow
        ActiveUpc = ds.ActiveUPCs.FindByUPC(Convert.ToInt64(upcCd))
        GetActiveUpcQuickBookListID = String.Empty
        ' Checks for DBNull through the untyped indexer because the typed property throws on null.
        ' A missing UPC or null value returns String.Empty.
        If Not ActiveUpc Is Nothing AndAlso Not DBNull.Value.Equals(ActiveUpc("QuickBooksListID")) Then
            GetActiveUpcQuickBookListID = ActiveUpc.QuickBooksListID
        End If
    End Function


    Public Function GetActiveUpcPriceValue(ByVal upcCd As String) As Double
        Dim ActiveUpc As dsRedeemedFoodItems.ActiveUPCsRow
        ActiveUpc = ds.ActiveUPCs.FindByUPC(Convert.ToInt64(upcCd))
        GetActiveUpcPriceValue = 0.0
        ' Same null guard as the list ID lookup. A missing UPC or null price gives 0.0.
        If ActiveUpc IsNot Nothing AndAlso Not DBNull.Value.Equals(ActiveUpc("Price")) Then
            GetActiveUpcPriceValue = ActiveUpc.Price
        End If
    End Function

    ''' <summary>
    ''' Returns the largest local RedeemedItemID plus one. For IDs 1, 2 and 5 it returns 6, and for
    ''' an empty table, where Compute gives DBNull, it returns 1.
    ''' </summary>
    Private Function GetMaxPlus1InDataset() As Integer
        Dim dv As DataView

        dv = ds.RedeemedItems.DefaultView
        Dim maxId As Object = ds.RedeemedItems.Compute("Max(RedeemedItemID)", "")
        If maxId IsNot DBNull.Value Then
            ' This also leaves the shared default view sorted by ID descending, which
            ' RedeemedItems() returns until a caller sets another sort.
            dv.Sort = "RedeemedItemID desc"
            Return CInt(maxId) + 1
        Else
            Return 1
        End If
    End Function

    Public Function ValidUPC(ByVal UPC As String) As Boolean
        Dim dv As DataView
        dv = ActiveUPCs("upc='" & Convert.ToInt64(UPC) & "'", "")
        Return dv.Count > 0

    End Function
    ''' <summary>
    ''' Reads the first matching row directly, so callers should check ValidUPC first. An inactive
    ''' UPC gives an empty view and indexing it throws.
    ''' </summary>
    Public Function IsCVBUPC(ByVal UPC As String) As Boolean
        Dim dv As DataView
        dv = ActiveUPCs("upc='" & Convert.ToInt64(UPC) & "'", "")
        If dv.Item(0)("CVB") = "Y" Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function IsPLU(ByVal UPC As String) As Boolean
        Dim ActiveUpc As dsRedeemedFoodItems.ActiveUPCsRow
        ActiveUpc = ds.ActiveUPCs.FindByUPC(Convert.ToInt64(UPC))

        ' FindByUPC searches by key, and a UPC that is not found counts as not PLU.
        If ActiveUpc IsNot Nothing AndAlso ActiveUpc.PluInd = "Y" Then
            Return True
        End If

        Return False
    End Function

    Public Function GetDistributionItemID(ByVal UPC As String) As Integer
        Dim dv As DataView
        Dim distributionItemID As Integer = 0
        dv = ActiveUPCs("upc='" & Convert.ToInt64(UPC) & "'", "")
        ' Returns 0 for an unknown UPC or a null distribution item ID, so 0 means that no item was
        ' found.
        If dv.Count > 0 AndAlso dv(0)("DistributionItemID") IsNot DBNull.Value Then
            distributionItemID = Convert.ToInt32(dv(0)("DistributionItemID"))
        End If

        Return distributionItemID
    End Function

    ''' <summary>
    ''' Saves in two transactions. The first reserves one database ID for each flagged row. The
    ''' second writes the redeemed items and stamps the paid date on their food instruments. Flags
    ''' are cleared only after the second commit succeeds.
    ''' </summary>
    Public Sub SaveRedeemedItems()
        Dim al As New ArrayList

        Dim reqs As Short
        Dim cmdText As String
        Dim uc As String

        Try
            uc = DBHelper.User
            ' Rows written without a signed-in user are credited to a fixed batch user name.
            If uc.Trim.Length = 0 Then uc = "BATCHUSER"
            DBHelper.BeginTrans()
            ' Tablock and Holdlock keep a table lock on the shared temp table until CommitTrans,
            ' so concurrent saves cannot fetch IDs at the same time.
            DBHelper.ExecuteNonQuery("update TEMPFOODINSTRUMENTITEMREDEEMEDCONSIGNMENT With (Tablock, Holdlock) set MODIFYDTTM = getdate() Where MachineId = 'WebService'")

            For Each RedeemedItem As dsRedeemedFoodItems.RedeemedItemsRow In ds.RedeemedItems
                If RedeemedItem.Flag = "I" Then
                    ' get newly created redeemeditemid to 
                    ' use for new row below
                    cmdText = "Declare @Redeemeditemid int; " _
                     & " Exec dbo.GetNextFoodInstrumentRedeemeditemid '" _
                     & Common.Utilities.GetMachineId _
                     & "', @Redeemeditemid output; select @Redeemeditemid"
                    ' IDs are collected in table order. The second loop walks the same rows in the
                    ' same order, so al(reqs) pairs each row with its ID. Changing any Flag
                    ' between the loops would break that pairing.
                    al.Add(DBHelper.ExecuteScalar(cmdText))
                End If

            Next
            ' The reserved IDs are committed here. If the second transaction fails, a repeated
            ' save reserves fresh IDs for the same rows.
            DBHelper.CommitTrans()


            ' Split and save the FoodInstrumentItemRedeemed table
            reqs = 0
            ' Every row saved in this call gets this one time as PurchaseDate. The row's own
            ' PurchaseDate is not written.
            Dim pd As Date = Date.Now

            DBHelper.BeginTrans()

            Dim fi As FoodInstrument
            Dim oldfiId As Integer
            Dim savedRows As New ArrayList
            For Each RedeemedItem As dsRedeemedFoodItems.RedeemedItemsRow In ds.RedeemedItems
                If RedeemedItem.Flag = "I" Then
                    Dim fiir As New FoodInstrumentItemRedeemed
                    Dim fiirbo As New FoodInstrumentItemRedeemed
                    fiir.RedeemedItemID = al(reqs)
                    fiir.FoodInstrumentID = RedeemedItem.FoodInstrumentID
                    fiir.DistributionItemID = RedeemedItem.DistributionItemID
                    fiir.RedeemedQuantity = New Decimal(RedeemedItem.RedeemedQty)
                    fiir.UPCCD = RedeemedItem.UPC
                    fiir.UPCPackageSizeUnits = New Decimal(RedeemedItem.UpcPackageSizeUnits)
                    fiir.CardNumber = "1"
                    fiir.PurchaseDate = pd
                    fiir.PaidAmount = RedeemedItem.PaidAmount
                    ' The claim amount always equals the paid amount computed when the row was
                    ' inserted.
                    fiir.ClaimAmount = RedeemedItem.PaidAmount
                    fiir.CreateUserId = uc
                    fiir.ModifyUserId = uc
                    fiir.InventoryLocationID = RedeemedItem.InventoryLocationID
                    DBHelper.Save(fiir)
                    fiir = Nothing
                    reqs += 1
                    ' The flag is cleared after CommitTrans. If the transaction rolls back,
                    ' the row keeps flag "I" and a repeated save writes it.
                    savedRows.Add(RedeemedItem)

                    'Update Foodinstrument (Paid date)
                    fi = New FoodInstrument

                    ' The paid date is stamped only when the ID differs from the previous flagged
                    ' row. IDs 5, 5, 7 cause two loads and two saves. Non-adjacent repeats such as
                    ' 5, 7, 5 stamp 5 twice, and because oldfiId starts at 0, a first ID of 0 is
                    ' skipped.
                    If Not RedeemedItem.FoodInstrumentID = oldfiId Then
                        fi.FoodinstrumentId = RedeemedItem.FoodInstrumentID
                        DBHelper.Load(fi)
                        fi.PaidDate = Date.Now.Date
                        DBHelper.Save(fi)
                        fi = Nothing
                    End If

                    oldfiId = RedeemedItem.FoodInstrumentID

                End If
            Next
            ' Flags change only after this commit, so a failure above leaves every row still
            ' marked "I".
            DBHelper.CommitTrans()
            For Each savedRow As dsRedeemedFoodItems.RedeemedItemsRow In savedRows
                savedRow.Flag = " "
            Next

        Catch ex As Exception
            ' Rolls back whichever transaction is open. Rows whose flags were not yet cleared stay
            ' queued for the next save.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw
        Finally
            ' The connection is closed only when no transaction is left open, so an outer
            ' transaction held by DBHelper is not cut off.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If


        End Try

    End Sub

    ''' <summary>
    ''' Inserts each flagged active UPC into the authorized UPC table unless that UPC code already
    ''' exists. Existing ones are removed from the dataset, so only UPCs newly written here stay in
    ''' it. These statements run without a transaction of their own.
    ''' </summary>
    Public Sub SaveActiveUPCs()
        Try
            Dim sql As String
            Dim user As String
            user = DBHelper.User
            If user.Trim.Length = 0 Then user = "BATCHUSER"

            Dim dCtr As New ArrayList
            ' The state code is read once and put into every inserted row.
            Dim stateCd As String = DBHelper.ExecuteScalar("select statecd from stateprofile")
            Dim ctr As Integer
            Dim dt As Date = Date.Now
            For Each ActiveUpc As dsRedeemedFoodItems.ActiveUPCsRow In ds.ActiveUPCs
                If ActiveUpc.Flag = "I" Then
                    ' Checks the database by UPC code alone. A count above zero means the UPC is
                    ' known already and is not inserted again.
                    ctr = Convert.ToInt32(DBHelper.ExecuteScalar("select count(*) from ebtauthorizedupc where upccd = '" & ActiveUpc.UPC & "'"))
                    If ctr = 0 Then
                        ' Inserted rows are always allowable, never PLU, and run from today to a
                        ' fixed end date.
                        sql = "INSERT INTO dbo.EBTAUTHORIZEDUPC" _
                                    & "(" _
                                    & "UPCCD ," _
                                    & "STATECD ," _
                                    & "UPCDESCRIPTION   ," _
                                    & "UNITOFMEASURECD ," _
                                    & "UPCPACKAGESIZEUNITS," _
                                    & "QUANTITY   ," _
                                    & "ALLOWABLE," _
                                    & "STARTDATE ," _
                                    & "ENDDATE   ," _
                                    & "PLUIND ," _
                                    & "CREATEUSERID," _
                                    & "CREATEDTTM     ," _
                                    & "MODIFYUSERID ," _
                                    & "MODIFYDTTM) " _
                                    & "  VALUES   " _
                                    & "('" & ActiveUpc.UPC & "','" _
                                    & stateCd _
                                    & "'," & Common.Utilities.SQLFormat(ActiveUpc.UpcDescription, True) _
                                    & ",    " & Common.Utilities.SQLFormat(ActiveUpc.UOM, True) _
                                    & "," & ActiveUpc.PackageSize _
                                    & "," & ActiveUpc.PackageQty _
                                    & ",    'Y'" _
                                    & ",Convert(datetime,'" & dt.ToShortDateString & "')" _
                                    & ",Convert(datetime,'1/1/2050')" _
                                    & ",    'N','" _
                                    & user.Replace("'", "''") _
                                    & "',GetDate(),    '" _
                                    & user.Replace("'", "''") _
                                    & "',GetDate()) "
                        DBHelper.ExecuteNonQuery(sql)
                        ' Cleared right after each insert, so a failure later in the loop does not
                        ' insert this UPC again on retry.
                        ActiveUpc.Flag = " "
                    Else
                        dCtr.Add(ActiveUpc.UPC)
                    End If
                End If

            Next
            ' Rows are removed after the loop because removing them while For Each walks the same
            ' table would break the enumeration.
            For i As Integer = 0 To dCtr.Count - 1
                DeleteActiveUPCRow(Convert.ToInt64(dCtr(i)))
            Next
        Finally
            ' Same connection cleanup as SaveRedeemedItems. There is no Catch, so errors pass to
            ' the caller unchanged.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

End Class
