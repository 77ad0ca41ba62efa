' Business logic for inventory, consignment of stock to clinic locations, issuance to customers,
' returns, and supplier order requests, all running through one shared DBHelper. Reads build
' Filters and pass them with a Mapping to DBHelper.Search. Writes set key fields, Load the stored
' row, change it and Save it. Multi-table writes run between BeginTrans and CommitTrans, and roll
' back and rethrow on an exception. Most Finally blocks close the connection only when no
' transaction is open, so helper lookups can run inside another method's transaction. Tracked
' items are serial-numbered units with a Status code; untracked stock is counted in
' QuantityinStock and consigned quantities.
Option Explicit On

Imports Wic.Common
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Inventory

    Public Class InventoryManager
        Inherits BusinessManagerBase

#Region " Constants "

        ''' <summary>
        ''' GetOrderRequests leaves out orders whose StatusCode equals this value. The comparison is
        ''' on text, so the leading zero is part of the code that must match the stored value.
        ''' </summary>
        Const CancelOrderCode As String = "03"
        Const CompletedOrderCode As String = "03"

        ''' <summary>
        ''' Status codes for InventoryItem.Status. SaveIssuances sets StatusIssued on a tracked unit
        ''' it hands out. StatusConsigned is set when a unit is placed at a location or taken back
        ''' by ReturnItem. ReturnToManufacturer sets StatusRetired. HasInventoryActivity treats the
        ''' first two as active.
        ''' </summary>
        Const StatusIssued As String = "I"
        Const StatusConsigned As String = "C"
        Const StatusRetired As String = "X"

        ''' <summary>
        ''' MarkFullItemReceived writes OrderItemReceivedStatusCompleted onto the order request
        ''' header and OrderItemStatusCompleted onto each order item. They are separate codes for
        ''' separate tables, so change them independently.
        ''' </summary>
        Const OrderItemReceivedStatusCompleted As String = "05"
        Const OrderItemStatusCompleted As String = "6"

#End Region

#Region " Methods "

        ''' <summary>
        ''' Nothing is set up here; each method creates its own Filters and business objects and
        ''' works through the shared DBHelper.
        ''' </summary>
        Public Sub New()

        End Sub

        Public Overrides Sub Verify()

        End Sub

        ''' <summary>
        ''' Loads every product list row with no condition. The collection is created before the
        ''' Try, so a search that finds nothing returns an empty collection rather than Nothing.
        ''' </summary>
        Public Function GetProducts() As ProductListItems

            Dim productListItems As New ProductListItems()

            Try
                DBHelper.Search(Mapping.ProductListItemMapping.GetMappings(), productListItems)
            Catch ex As Exception
                Throw ex
            Finally
                ' The connection is closed only when no transaction is active, because a
                ' transaction started by another method still needs it open until that method
                ' commits or rolls back. The same check ends most methods below.
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return productListItems

        End Function

        ''' <summary>
        ''' Returns product rows for one clinic. The argument is compared with InventoryLocationId,
        ''' not with the LocationId key that GetInventoryLocation and SaveInventoryReplacement use.
        ''' </summary>
        Public Function GetProductsAtClinic(ByVal locationid As String) As ProductClinicListItems

            Dim productListItems As New ProductClinicListItems()

            Try

                Dim filters As New Filters()
                filters.Add(New Filter("InventoryLocationId", OperatorType.Equal, locationid))

                DBHelper.Search(Mapping.ProductClinicListItemMapping.GetMappings(), productListItems, filters)

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return productListItems

        End Function

        ''' <summary>
        ''' Returns the first Inventory row for the product, or Nothing when the product has none.
        ''' GetInventoryConsignedForProductClinic and GetInventoryIssuedForProductClinic read
        ''' InventoryId straight off this result, so a product with no inventory makes them raise
        ''' NullReferenceException.
        ''' </summary>
        Public Function GetInventoryForProduct(ByVal productId As Integer) As Inventory

            Dim filters As New Filters()

            Dim inventories As New Inventories()

            Try

                filters.Add(New Filter("ProductId", OperatorType.Equal, productId))
                DBHelper.Search(Mapping.InventoryMapping.GetMappings(), inventories, filters)

                ' Only the first match is used. If a product has several Inventory rows the others
                ' are ignored, and which one comes first depends on the order Search returns.
                If (CType(inventories, ArrayList).Count > 0) Then

                    Return inventories(0)

                Else

                    Return Nothing

                End If

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return Nothing

        End Function
        ''' <summary>
        ''' Builds an issuance history query from optional parts and runs it once against the
        ''' database. The parts are a product subclass list, an inclusive issue-date range, and a
        ''' customer key chosen by mode. For counselor mode the result is then narrowed again in
        ''' memory.
        ''' </summary>
        Public Function GetIssuanceHistory(ByVal startDate As DateTime, ByVal endDate As DateTime, ByVal productTypes As String, ByVal mode As IssuanceTypeEnum, ByVal stateWicId As String) As InventoryIssuedListItems

            Try
                Dim filters As New Filters()
                Dim itemList As New InventoryIssuedListItems()
                ' A comma list such as "A,B" becomes the group (SubClass = A Or SubClass = B),
                ' which is joined to the outer filters with And. An empty productTypes string adds
                ' no subclass condition at all.
                If productTypes <> String.Empty Then
                    Dim TotalProductTypes As Integer = Utilities.CountTotal(productTypes, ",")
                    Dim TotalProductTypesArr() As String = Split(productTypes, ",")
                    Dim proFilters As New Filters()
                    Dim i As Integer
                    For i = 0 To TotalProductTypesArr.Length - 1
                        proFilters.Add(New Filter("SubClass", OperatorType.Equal, TotalProductTypesArr(i)), ComparerType.Or)
                    Next
                    If TotalProductTypesArr.Length = 0 Then
                        filters.Add(New Filter("SubClass", OperatorType.Equal, productTypes), ComparerType.And)
                    Else
                        filters.Add(proFilters, ComparerType.And)
                    End If
                End If
                ' The date range is applied only when both dates are set. If either date is left
                ' at DateTime.MinValue, both bounds are dropped rather than leaving an open-ended
                ' range. Both bounds are inclusive.
                If startDate <> DateTime.MinValue And endDate <> DateTime.MinValue Then
                    filters.Add(New Filter("IssuedDate", OperatorType.GreaterThanEqual, startDate))
                    filters.Add(New Filter("IssuedDate", OperatorType.LessThanEqual, endDate))
                End If

                ' stateWicId carries the customer key in both modes: for itParticipant it is
                ' matched against StateWicId, and for itNonWicWoman against NonWicWomanId. Other
                ' modes add no customer key to the database query.
                If mode = IssuanceTypeEnum.itParticipant Then
                    filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
                ElseIf mode = IssuanceTypeEnum.itNonWicWoman Then
                    filters.Add(New Filter("NonWicWomanId", OperatorType.Equal, stateWicId), ComparerType.And)
                End If

                DBHelper.Search(Mapping.InventoryIssuedListItemMapping.GetMappings(), itemList, filters)
                ' For itBFCounselor mode the loaded list is filtered again through the
                ' collection's own Search. The condition keeps rows whose CounselorName differs
                ' from an empty string. A fresh Filters is used so the earlier conditions are not
                ' applied a second time.
                If mode = IssuanceTypeEnum.itBFCounselor Then
                    filters = New Filters()
                    filters.Add(New Filter("CounselorName", OperatorType.NotEqual, ""))
                    itemList = itemList.Search(filters)
                End If
                filters = Nothing
                Return itemList
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function
        ''' <summary>
        ''' Saves the signature record with no transaction of its own and returns the same instance
        ''' it was given. Any key that Save fills in is therefore visible on the returned object.
        ''' </summary>
        Public Function SaveSignature(ByVal InventoryIssuedEsign As InventoryIssuedEsign) As InventoryIssuedEsign

            Try

                DBHelper.Save(InventoryIssuedEsign)

                Return InventoryIssuedEsign

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Records a batch of issuances for one customer. It first finds or creates the customer
        ''' for the mode. For each item it then checks whether issuing it would exceed the quantity
        ''' consigned to the location, and either saves it or adds it to the returned reject list.
        ''' All writes share one transaction. Any exception rolls back the new customer and every
        ''' saved item and is rethrown, so the reject list is returned only on success.
        ''' </summary>
        Public Function SaveIssuances(ByVal issuedItems As InventoryIssuedListItems, ByVal eSignId As String, ByVal mode As IssuanceTypeEnum, ByVal stateWicId As String, ByVal bfCounselorId As Integer, ByVal nonWicWomanId As Integer, ByVal name As String, ByVal locationID As Integer) As InventoryIssuedListItems


            ' Items that fail the consigned-quantity check are collected here and returned to the
            ' caller. They are neither saved as issuances nor marked issued.
            Dim RejectestItems As InventoryIssuedListItems = New InventoryIssuedListItems
            Try

                Dim customerId As String
                Dim customers As New Customers
                Dim filters As New Filters()

                ' The customer is looked up by StateWicId for participants and by NonWicWomanId
                ' for itNonWicWoman. Otherwise it is looked up by BFCounselorId, narrowed by
                ' StateWicId when one is given. This lookup runs before the transaction begins.
                If mode = IssuanceTypeEnum.itParticipant Then
                    filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId))
                ElseIf mode = IssuanceTypeEnum.itNonWicWoman Then
                    filters.Add(New Filter("NonWicWomanId", OperatorType.Equal, nonWicWomanId))
                Else
                    filters.Add(New Filter("BFCounselorId", OperatorType.Equal, bfCounselorId))

                    If stateWicId <> "" Then
                        filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId))
                    End If
                End If

                DBHelper.Search(Mapping.CustomerMapping.GetMappings(), customers, filters)

                DBHelper.BeginTrans()

                ' With several matching customers only the first one is used. When none match, a
                ' customer is created inside the transaction. It carries the same key the search
                ' used, Type "B" and the optional name, and its CustomerId is read back after
                ' Save.
                If customers.Count > 0 Then

                    customerId = customers(0).CustomerId

                Else

                    Dim customer As New Customer
                    If mode = IssuanceTypeEnum.itParticipant Then


                        customer.StatewicId = stateWicId
                    ElseIf mode = IssuanceTypeEnum.itNonWicWoman Then

                        customer.NonWicWomanId = nonWicWomanId
                    Else
                        If Not (stateWicId Is Nothing) Then customer.StatewicId = stateWicId
                        customer.BfcounselorId = bfCounselorId
                    End If

                    customer.Type = "B"

                    If Not (name Is Nothing) Then customer.Name = name

                    DBHelper.Save(customer)

                    customerId = customer.CustomerId

                End If

                ' Each list item becomes a new InventoryIssued row tied to the resolved customer.
                ' The e-signature id and the serial-level InventoryItemId are filled in only for
                ' tracked items. The second IsTracked block below sets the same e-signature id
                ' again.
                For Each item As InventoryIssuedListItem In issuedItems

                    Dim issued As New InventoryIssued()
                    issued.InventoryId = item.InventoryId

                    If (item.IsTracked) Then
                        issued.InventorIssuedEsignId = eSignId
                        issued.InventoryItemId = item.InventoryItemId
                    End If

                    issued.CustomerId = customerId

                    If (item.IsTracked) Then

                        issued.InventorIssuedEsignId = eSignId

                    End If

                    issued.Quantity = item.Quantity
                    issued.IssuedDate = item.IssuedDate


                    'compare issueditemquantity with consignedquantity

                    Dim consigned As New InventoryConsigned
                    Dim issuedItmListItem As New InventoryIssuedListItems
                    ' Assigning Nothing to an Integer gives 0 in Visual Basic, so the running
                    ' total of prior issuances starts at zero.
                    Dim totalIssued As Integer = Nothing
                    Dim consignedItemQuantity As Integer = Nothing

                    ' The consigned row comes from GetInventoryConsignedForProductClinic. If the
                    ' product's inventory, the location or the consigned row is absent, that call
                    ' or the Quantity read raises an exception, and the whole batch rolls back.
                    consigned = GetInventoryConsignedForProductClinic(item.ProductId, locationID)
                    consignedItemQuantity = consigned.Quantity

                    ' The prior total covers every issuance of this product's inventory to
                    ' customers linked to the location's agency and service site, as gathered by
                    ' GetInventoryIssuedForProductClinic. The query runs on the open transaction
                    ' because DBHelper is shared.
                    issuedItmListItem = GetInventoryIssuedForProductClinic(item.ProductId, locationID)

                    For iCount As Integer = 0 To issuedItmListItem.Count - 1

                        totalIssued += issuedItmListItem(iCount).Quantity


                    Next

                    ' An item is rejected when the prior issued total plus its own quantity would
                    ' exceed the consigned quantity. Example: with 10 consigned and 8 already
                    ' issued, a quantity of 3 gives 11 and is rejected, while a quantity of 2
                    ' gives exactly 10 and is saved.
                    If (totalIssued + item.Quantity > consignedItemQuantity) Then

                        RejectestItems.Add(item)

                    Else

                        DBHelper.Save(issued)

                    End If

                    ' For tracked items that were saved, the stored InventoryItem is reloaded and
                    ' given StatusIssued with today's date, then saved. Rejected tracked items
                    ' keep whatever status they had.
                    If (item.IsTracked) AndAlso Not RejectestItems.Contains(item) Then

                        Dim inventoryItem As New InventoryItem()

                        inventoryItem.InventoryItemId = item.InventoryItemId
                        DBHelper.Load(inventoryItem)

                        inventoryItem.Status = StatusIssued
                        inventoryItem.StatusDate = Today

                        DBHelper.Save(inventoryItem)

                    End If

                Next

                DBHelper.CommitTrans()

            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return RejectestItems

        End Function

        ''' <summary>
        ''' Finds the unit with this exact serial number within one inventory. It returns the first
        ''' match, or Nothing when no unit matches.
        ''' </summary>
        Public Function GetInventoryItem(ByVal inventoryId As Integer, ByVal serialNumber As String) As InventoryItem

            Try

                Dim inventoryItems As New InventoryItems()

                Dim filters As New Filters()
                filters.Add(New Filter("InventoryId", OperatorType.Equal, inventoryId))
                filters.Add(New Filter("serialNumber", OperatorType.Equal, serialNumber))

                DBHelper.Search(Mapping.InventoryItemMapping.GetMappings(), inventoryItems, filters)

                If inventoryItems.Count > 0 Then

                    Return inventoryItems(0)

                Else

                    Return Nothing

                End If

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return Nothing

        End Function

        ''' <summary>
        ''' Takes an issued unit back in one transaction. It stamps the issuance with the return
        ''' date and reason, and optionally logs a return to the manufacturer. It then puts the unit
        ''' back to StatusConsigned and adds the quantity back to the product's stock. Any exception
        ''' rolls back every step and is rethrown.
        ''' </summary>
        Public Sub ReturnItem(ByVal inventoryIssuedListItem As InventoryIssuedListItem, ByVal isReturnedToManufacturer As Boolean)

            Try

                DBHelper.BeginTrans()

                Dim inventoryIssued As New InventoryIssued
                inventoryIssued.InventoryIssuedId = inventoryIssuedListItem.InventoryIssuedId
                DBHelper.Load(inventoryIssued)
                ' For a manufacturer return, the ReturnedItem is saved first so the
                ' InventoryReturnedItemId it holds after Save can be linked onto the issuance.
                ' Only then is the issuance itself saved.
                If (isReturnedToManufacturer) Then
                    inventoryIssued.ReturnedreasonCD = inventoryIssuedListItem.ReturnReasonCode
                    Dim returnedItem As New ReturnedItem
                    returnedItem.ProductId = inventoryIssuedListItem.ProductId
                    returnedItem.Quantity = inventoryIssuedListItem.Quantity
                    returnedItem.ReturnedDate = inventoryIssuedListItem.DateReturnedToManufacturer
                    returnedItem.SerialNbr = inventoryIssuedListItem.SerialNumber
                    ' When the caller gives no notes, the return reason code is used as the note
                    ' text, so the reason is still recorded on the ReturnedItem.
                    If (inventoryIssuedListItem.Notes = String.Empty) Then
                        returnedItem.Notes = inventoryIssuedListItem.ReturnReasonCode
                    Else
                        returnedItem.Notes = inventoryIssuedListItem.Notes
                    End If
                    returnedItem.Quantity = inventoryIssuedListItem.Quantity
                    DBHelper.Save(returnedItem)
                    inventoryIssued.ReturnedItemId = returnedItem.InventoryReturnedItemId
                End If
                inventoryIssued.ReturnedDate = inventoryIssuedListItem.ReturnedDate
                inventoryIssued.ReturnedreasonCD = inventoryIssuedListItem.ReturnReasonCode
                DBHelper.Save(inventoryIssued)

                ' The unit is reloaded by InventoryItemId and only its status is changed back to
                ' consigned. Its location and status date stay as stored.
                Dim inventoryItem As New InventoryItem
                inventoryItem.InventoryItemId = inventoryIssuedListItem.InventoryItemId
                DBHelper.Load(inventoryItem)
                inventoryItem.Status = StatusConsigned
                DBHelper.Save(inventoryItem)

                ' Stock is credited to the first Inventory row of the product; if the product has
                ' none, the quantity is not added anywhere. Example: a QuantityinStock of 5 and a
                ' returned quantity of 1 leave 6.
                Dim Inventories As New Inventories
                Dim filters As New Filters
                filters.Add(New Filter("ProductId", OperatorType.Equal, inventoryIssuedListItem.ProductId))
                DBHelper.Search(Mapping.InventoryMapping.GetMappings(), Inventories, filters)

                If Inventories.Count > 0 Then
                    Dim inventory As Inventory = Inventories(0)
                    inventory.QuantityinStock += inventoryIssuedListItem.Quantity
                    DBHelper.Save(inventory)
                End If

                DBHelper.CommitTrans()

            Catch ex As Exception

                DBHelper.RollbackTrans()

                Throw ex

            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Returns every clinic location row with no condition, or an empty collection when there
        ''' are none.
        ''' </summary>
        Public Function GetInventoryLocationClinicItems() As InventoryLocationClinicItems

            Dim inventoryLocationClinicItems As New InventoryLocationClinicItems()

            Try
                DBHelper.Search(Mapping.InventoryLocationClinicItemMapping.GetMappings(), inventoryLocationClinicItems)
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return inventoryLocationClinicItems

        End Function

        ''' <summary>
        ''' Lists consigned units of one product at one location in one status, optionally narrowed
        ''' to serial numbers that start with a given prefix.
        ''' </summary>
        Public Function GetConsignedBreastpumpItems(ByVal serialNumber As String, ByVal status As String, ByVal productid As Integer, ByVal locationID As Integer) As ConsignedBreastpumpItems

            Try

                Dim filters As New Filters()

                Dim consignedBreastpumpItems As New ConsignedBreastpumpItems()

                ' The prefix gets a trailing "%" before it is passed to the StartsWith filter, so
                ' "AB1" is passed as "AB1%". An empty serial skips this condition. Status,
                ' ProductId and LocationId are always matched exactly, so each must be supplied.
                If (serialNumber <> String.Empty) Then
                    serialNumber = serialNumber & "%"
                    filters.Add(New Filter("SerialNumber", OperatorType.StartsWith, serialNumber))
                End If

                filters.Add(New Filter("Status", OperatorType.Equal, status))
                filters.Add(New Filter("ProductId", OperatorType.Equal, productid))
                filters.Add(New Filter("LocationId", OperatorType.Equal, locationID))


                DBHelper.Search(Mapping.ConsignedBreastpumpItemMapping.GetMappings(), consignedBreastpumpItems, filters)

                filters = Nothing

                Return consignedBreastpumpItems

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' This overload returns every consigned unit at one LocationId, whatever its product or
        ''' status. The parameterless overload below returns them for all locations.
        ''' </summary>
        Public Function GetConsignedBreastpumpItems(ByVal locationID As Integer) As ConsignedBreastpumpItems

            Try

                Dim filters As New Filters()

                Dim consignedBreastpumpItems As New ConsignedBreastpumpItems()

                filters.Add(New Filter("LocationId", OperatorType.Equal, locationID))

                DBHelper.Search(Mapping.ConsignedBreastpumpItemMapping.GetMappings(), consignedBreastpumpItems, filters)

                filters = Nothing

                Return consignedBreastpumpItems

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function
        ''' <summary>
        ''' Returns every consigned unit row with no condition.
        ''' </summary>
        Public Function GetConsignedBreastpumpItems() As ConsignedBreastpumpItems

            Try

                Dim consignedBreastpumpItems As New ConsignedBreastpumpItems()

                DBHelper.Search(Mapping.ConsignedBreastpumpItemMapping.GetMappings(), consignedBreastpumpItems)

                Return consignedBreastpumpItems
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Moves or re-statuses a unit in one transaction. It copies status, status date, loaned
        ''' location and inventory location from the caller's object onto the stored row, and writes
        ''' a history row describing the new state.
        ''' </summary>
        Public Sub SaveLoanBreastpumpLocation(ByVal inventoryItem As InventoryItem)

            Try

                DBHelper.BeginTrans()

                Dim itemHistory As New InventoryItemHistory()

                itemHistory.InventoryId = inventoryItem.InventoryId
                itemHistory.InventoryItemId = inventoryItem.InventoryItemId
                itemHistory.InventoryLocationId = inventoryItem.InventoryLocationId
                ' The product id is looked up from the inventory row. GetProductId yields 0 when
                ' the inventory id is unknown, and it runs inside this transaction, so its cleanup
                ' leaves the connection open.
                itemHistory.ProductId = GetProductId(inventoryItem.InventoryId)
                itemHistory.SerialNumber = inventoryItem.SerialNumber
                itemHistory.Status = inventoryItem.Status
                itemHistory.StatusDate = inventoryItem.StatusDate
                itemHistory.ConsignedDate = inventoryItem.ConsignedDate
                itemHistory.LoanedLocation = inventoryItem.LoanedLocation

                ' The stored row is reloaded rather than saving the caller's object, so every
                ' column other than the four copied here keeps its stored value.
                Dim consignedItm As New InventoryItem
                consignedItm.InventoryItemId = inventoryItem.InventoryItemId
                DBHelper.Load(consignedItm)
                consignedItm.StatusDate = inventoryItem.StatusDate
                consignedItm.Status = inventoryItem.Status
                consignedItm.LoanedLocation = inventoryItem.LoanedLocation
                consignedItm.InventoryLocationId = inventoryItem.InventoryLocationId

                ' The unit is saved before its history row; both are committed or rolled back
                ' together.
                DBHelper.Save(consignedItm)
                DBHelper.Save(itemHistory)

                DBHelper.CommitTrans()
            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then

                    DBHelper.DatabaseConnection.Close()

                End If
            End Try

        End Sub

        ''' <summary>
        ''' Removes one unit from a location's consigned count and applies the caller's status and
        ''' status date to the stored unit, then logs a history row, all in one transaction. The
        ''' status written is whatever the caller set, not StatusRetired chosen here.
        ''' </summary>
        Public Sub RetireInventoryItem(ByVal inventoryItem As InventoryItem)

            Try

                DBHelper.BeginTrans()

                Dim inventoryConsigned As New InventoryConsigned
                Dim consignedItm As New InventoryItem
                Dim itemHistory As New InventoryItemHistory

                inventoryConsigned.InventoryId = inventoryItem.InventoryId
                inventoryConsigned.InventoryLocationId = inventoryItem.InventoryLocationId
                DBHelper.Load(inventoryConsigned)
                ' Consigned stock is keyed by InventoryId and InventoryLocationId, and one unit
                ' leaves per call. Example: a count of 4 becomes 3.
                inventoryConsigned.Quantity -= 1
                DBHelper.Save(inventoryConsigned)

                consignedItm.InventoryItemId = inventoryItem.InventoryItemId
                DBHelper.Load(consignedItm)
                consignedItm.Status = inventoryItem.Status
                consignedItm.StatusDate = inventoryItem.StatusDate
                DBHelper.Save(consignedItm)

                'Update with status Retire

                itemHistory.InventoryId = inventoryItem.InventoryId
                itemHistory.InventoryItemId = inventoryItem.InventoryItemId
                itemHistory.InventoryLocationId = inventoryItem.InventoryLocationId
                ' GetProductId runs on the open transaction and returns 0 for an unknown
                ' inventory, which then goes into the history row.
                itemHistory.ProductId = GetProductId(inventoryItem.InventoryId)
                itemHistory.SerialNumber = inventoryItem.SerialNumber
                itemHistory.Status = inventoryItem.Status
                itemHistory.StatusDate = inventoryItem.StatusDate
                itemHistory.ConsignedDate = inventoryItem.ConsignedDate
                itemHistory.LoanedLocation = inventoryItem.LoanedLocation

                DBHelper.Save(itemHistory)
                DBHelper.CommitTrans()

            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Books a replacement delivery in one transaction. It raises stock, and creates a
        ''' consigned serial unit when the inventory is tracked. It then records the replacement,
        ''' raises the location's consigned count and logs a consigned transaction row.
        ''' </summary>
        Public Sub SaveInventoryReplacement(ByVal dateReceived As Date, ByVal productId As Integer, ByVal quantity As Integer, ByVal serialNbr As String, ByVal inventoryId As Integer, ByVal locationId As Integer, ByVal notes As String)


            Try

                Dim inventory As New Inventory
                Dim filters As New Filters
                Dim inventoryLocationID As Integer
                DBHelper.BeginTrans()

                inventory.InventoryId = inventoryId
                DBHelper.Load(inventory)
                ' Stock and consigned count both grow by the same quantity. Example: a quantity of
                ' 2 with a QuantityinStock of 10 and a consigned count of 3 leaves 12 and 5.
                inventory.QuantityinStock += quantity
                DBHelper.Save(inventory)

                Dim inventoryItem As New InventoryItem
                Dim inventoryLocations As New InventoryLocations()

                ' The caller's LocationId is translated to an InventoryLocationId through the
                ' first matching InventoryLocation. With no match, inventoryLocationID stays at
                ' its Integer default of 0, and the unit, consigned and transaction rows are all
                ' written against 0.
                filters.Add(New Filter("LocationId", OperatorType.Equal, locationId))

                DBHelper.Search(Mapping.InventoryLocationMapping.GetMappings(), inventoryLocations, filters)

                If inventoryLocations.Count > 0 Then

                    inventoryLocationID = inventoryLocations(0).InventoryLocationId
                End If


                ' Only tracked inventory gets a unit row. It holds the given serial and
                ' StatusConsigned, with today as both status date and consigned date. The id it
                ' holds after Save then feeds the history row and the replacement record.
                If inventory.IsTracked Then

                    inventoryItem = New InventoryItem
                    inventoryItem.SerialNumber = serialNbr
                    inventoryItem.Status = StatusConsigned
                    inventoryItem.InventoryId = inventory.InventoryId
                    inventoryItem.StatusDate = Date.Today
                    inventoryItem.InventoryLocationId = inventoryLocationID
                    inventoryItem.ConsignedDate = Date.Today
                    DBHelper.Save(inventoryItem)


                    Dim itemHistory As New InventoryItemHistory

                    itemHistory.ConsignedDate = Date.Today
                    itemHistory.InventoryItemId = inventoryItem.InventoryItemId
                    itemHistory.InventoryId = inventoryItem.InventoryId
                    itemHistory.InventoryLocationId = inventoryLocationID
                    itemHistory.ProductId = inventory.ProductId
                    itemHistory.StatusDate = Date.Today
                    itemHistory.Status = inventoryItem.Status
                    itemHistory.SerialNumber = serialNbr

                    DBHelper.Save(itemHistory)

                End If

                Dim inventoryReplacement As New InventoryReplacement
                inventoryReplacement.Notes = notes

                ' For untracked inventory the replacement's InventoryitemId is left unset, since
                ' no unit was created.
                If inventory.IsTracked Then inventoryReplacement.InventoryitemId = inventoryItem.InventoryItemId

                inventoryReplacement.InventoryId = inventory.InventoryId
                inventoryReplacement.ReceivedDate = dateReceived
                inventoryReplacement.Quantity = quantity

                If (inventory.IsTracked) Then inventoryReplacement.ReceivedDate = dateReceived

                DBHelper.Save(inventoryReplacement)

                ' The consigned row is loaded by location and inventory and its quantity
                ' increased. The consigned transaction row then records the same quantity with
                ' today's date.
                Dim consigned As New InventoryConsigned
                consigned.InventoryLocationId = inventoryLocationID
                consigned.InventoryId = inventory.InventoryId
                DBHelper.Load(consigned)
                consigned.Quantity += quantity

                DBHelper.Save(consigned)

                Dim trans As New InventoryConsignedTrans
                trans.InventoryId = inventory.InventoryId
                trans.InventoryLocationId = inventoryLocationID
                trans.Quantity = quantity
                trans.ConsignedDate = Date.Today

                DBHelper.Save(trans)
                DBHelper.CommitTrans()

            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Returns every manufacturer with no condition.
        ''' </summary>
        Public Function GetManufacturers() As Manufacturers

            Dim manufacturers As New Manufacturers()

            Try

                DBHelper.Search(Mapping.ManufacturerMapping.GetMappings(), manufacturers)

                Return manufacturers

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Returns every brand list row with no condition applied.
        ''' </summary>
        Public Function GetBrands() As ManufacturerBrandListItems

            Dim filters As New Filters()
            Dim brands As New ManufacturerBrandListItems()

            Try
                DBHelper.Search(Mapping.ManufacturerBrandListItemMapping.GetMappings(), brands)
                Return brands
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Returns every brand type list row with no condition applied.
        ''' </summary>
        Public Function GetBrandTypes() As ManufacturerBrandTypeListItems

            Dim filters As New Filters()
            Dim brandTypes As New ManufacturerBrandTypeListItems()

            Try
                DBHelper.Search(Mapping.ManufacturerBrandTypeListItemMapping.GetMappings(), brandTypes)
                Return brandTypes
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Wraps a single Save in its own transaction and returns the argument, which carries any
        ''' values Save set on it.
        ''' </summary>
        Public Function SaveManufacturer(ByVal manufacturer As Manufacturer) As Manufacturer

            Try
                DBHelper.BeginTrans()
                DBHelper.Save(manufacturer)
                DBHelper.CommitTrans()
            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return manufacturer

        End Function

        ''' <summary>
        ''' Loads the manufacturer by id, then deletes it. No transaction is opened here, so the
        ''' delete runs on its own unless a caller already has one open.
        ''' </summary>
        Public Sub DeleteManufacturer(ByVal manufacturerId As Integer)

            Dim manufacturer As New Manufacturer()

            Try

                manufacturer.ManufacturerId = manufacturerId
                DBHelper.Load(manufacturer)
                DBHelper.Delete(manufacturer)
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Reloads the stored brand by id and copies only Description and ManufacturerId from the
        ''' argument before saving. The reloaded object, not the argument, is returned, so other
        ''' changes on the argument are not saved.
        ''' </summary>
        Public Function SaveBrand(ByVal manufacturerBrand As ManufacturerBrand) As ManufacturerBrand

            Dim brand As New ManufacturerBrand()

            Try

                brand.ManufacturerBrandId = manufacturerBrand.ManufacturerBrandId
                DBHelper.Load(brand)
                brand.Description = manufacturerBrand.Description
                brand.ManufacturerId = manufacturerBrand.ManufacturerId
                DBHelper.Save(brand)

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return brand

        End Function

        ''' <summary>
        ''' Works like SaveBrand: it reloads by ManufacturerBrandTypeId and copies only Description
        ''' and ManufacturerBrandId, then returns the reloaded object.
        ''' </summary>
        Public Function SaveBrandType(ByVal manufacturerBrandType As ManufacturerBrandType) As ManufacturerBrandType

            Dim brandType As New ManufacturerBrandType()

            Try

                brandType.ManufacturerBrandTypeId = manufacturerBrandType.ManufacturerBrandTypeId
                DBHelper.Load(brandType)
                brandType.Description = manufacturerBrandType.Description
                brandType.ManufacturerBrandId = manufacturerBrandType.ManufacturerBrandId
                DBHelper.Save(brandType)

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return brandType

        End Function

        ''' <summary>
        ''' Loads the brand by id, then deletes it, with no transaction of its own.
        ''' </summary>
        Public Sub DeleteBrand(ByVal manufacturerBrandId As Integer)

            Dim manufacturerBrand As New ManufacturerBrand()

            Try

                manufacturerBrand.ManufacturerBrandId = manufacturerBrandId
                DBHelper.Load(manufacturerBrand)
                DBHelper.Delete(manufacturerBrand)

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Loads the brand type by id, then deletes it, with no transaction of its own.
        ''' </summary>
        Public Sub DeleteBrandType(ByVal manufacturerBrandTypeId As Integer)

            Dim manufacturerBrandType As New ManufacturerBrandType()

            Try

                manufacturerBrandType.ManufacturerBrandTypeId = manufacturerBrandTypeId
                DBHelper.Load(manufacturerBrandType)
                DBHelper.Delete(manufacturerBrandType)

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Saves the product with no transaction of its own and hands back the same instance.
        ''' </summary>
        Public Function SaveProduct(ByVal product As Product) As Product

            Try

                DBHelper.Save(product)

                Return product

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Lists BF inventory rows, narrowed by product when productID is positive and by serial
        ''' prefix when ID is non-empty. When neither applies, every row is returned through the
        ''' Search overload that takes no filters. The prefix gets a trailing "%" as in
        ''' GetConsignedBreastpumpItems.
        ''' </summary>
        Public Function GetBFInventoryList(ByVal productID As Integer, ByVal ID As String) As BFInventoryListItems
            Try

                Dim filters As New Filters()
                Dim bfInventoryListItems As New BFInventoryListItems()

                If productID > 0 Then
                    filters.Add(New Filter("PRODUCTID", OperatorType.Equal, productID))
                End If

                If (ID <> String.Empty) Then
                    ID = ID & "%"
                    filters.Add(New Filter("SerialNumber", OperatorType.StartsWith, ID))
                End If

                If filters.Count > 0 Then

                    DBHelper.Search(Mapping.BFInventoryListItemMapping.GetMappings(), bfInventoryListItems, filters)

                Else
                    DBHelper.Search(Mapping.BFInventoryListItemMapping.GetMappings(), bfInventoryListItems)
                End If
                filters = Nothing
                Return bfInventoryListItems

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Saves an inventory header and then all its units in one transaction. Each unit gets the
        ''' header's InventoryId after the header is saved, so a new header's id reaches its units.
        ''' SaveInventoryItem sees the open transaction and leaves commit and rollback to this
        ''' method.
        ''' </summary>
        Public Function SaveInventory(ByVal inventory As Inventory) As Inventory

            Dim savedInventory As New Inventory()

            Try

                DBHelper.BeginTrans()

                DBHelper.Save(inventory)

                If inventory.InventoryItems.Count > 0 Then

                    For Each item As InventoryItem In inventory.InventoryItems

                        item.InventoryId = inventory.InventoryId

                        SaveInventoryItem(item, inventory.ProductId)

                    Next

                End If

                DBHelper.CommitTrans()

            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return inventory

        End Function

        ''' <summary>
        ''' Creates a new unit from a BF list row with today as its status date and writes a
        ''' matching history row. It uses a transaction of its own, so the two rows are saved
        ''' together or not at all.
        ''' </summary>
        Public Sub SaveInventoryItem(ByVal BFInventoryListItem As BFInventoryListItem)

            Try

                Dim item As New InventoryItem
                Dim itemHistory As New InventoryItemHistory

                DBHelper.BeginTrans()

                item.InventoryId = BFInventoryListItem.InventoryID
                item.InventoryLocationId = BFInventoryListItem.InventoryLocationId
                item.SerialNumber = BFInventoryListItem.SerialNumber
                item.Status = BFInventoryListItem.Status
                item.StatusDate = Today

                DBHelper.Save(item)

                ' The history row reads InventoryItemId after the unit's Save, so it refers to the
                ' row just written. ConsignedDate and LoanedLocation are copied from the new unit,
                ' which sets neither.
                itemHistory.InventoryItemId = item.InventoryItemId
                itemHistory.InventoryId = item.InventoryId
                itemHistory.ProductId = BFInventoryListItem.ProductId
                itemHistory.InventoryLocationId = item.InventoryLocationId
                itemHistory.SerialNumber = item.SerialNumber
                itemHistory.Status = item.Status
                itemHistory.StatusDate = item.StatusDate
                itemHistory.ConsignedDate = item.ConsignedDate
                itemHistory.LoanedLocation = item.LoanedLocation
                DBHelper.Save(itemHistory)
                DBHelper.CommitTrans()
            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Saves the supplier with no transaction of its own and returns the argument.
        ''' </summary>
        Public Function SaveSupplier(ByVal externalVendor As ExternalVendor) As ExternalVendor

            Try
                DBHelper.Save(externalVendor)
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return externalVendor

        End Function

        ''' <summary>
        ''' Returns every product row with no condition.
        ''' </summary>
        Public Function GetProductItems() As Products

            Dim products As New Products()

            Try
                DBHelper.Search(Mapping.ProductMapping.GetMappings(), products)
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return products

        End Function

        ''' <summary>
        ''' Lists order requests, dropping those whose StatusCode equals CancelOrderCode. The
        ''' inclusive OrderDate range applies only when both dates are set. The supplier condition
        ''' applies only when externalVendorId is positive.
        ''' </summary>
        Public Function GetOrderRequests(ByVal startDate As Date, ByVal endDate As Date, ByVal externalVendorId As Integer) As OrderRequestListItems

            Dim filters As New Filters()
            Dim orderRequests As OrderRequestListItems

            Try

                If (startDate <> Date.MinValue And endDate <> Date.MinValue) Then
                    filters.Add(New Filter("OrderDate", OperatorType.GreaterThanEqual, startDate))
                    filters.Add(New Filter("OrderDate", OperatorType.LessThanEqual, endDate))
                End If

                If (externalVendorId > 0) Then
                    filters.Add(New Filter("ExternalVendorId", OperatorType.Equal, externalVendorId))
                End If


                filters.Add(New Filter("StatusCode", OperatorType.NotEqual,
                    CancelOrderCode))

                orderRequests = New OrderRequestListItems()

                DBHelper.Search(Mapping.OrderRequestListItemMapping.GetMappings(), orderRequests, filters)

                Return orderRequests

            Catch ex As Exception
                Throw ex
            Finally

                filters = Nothing

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Loads the order header by id, then fills a fresh OrderItems with every item carrying
        ''' that OrderRequestId, and attaches it to the header before returning.
        ''' </summary>
        Public Function GetOrder(ByVal orderRequestId As Integer) As OrderRequest

            Dim filters As New Filters

            Dim orderRequest As OrderRequest
            Try

                orderRequest = New OrderRequest
                orderRequest.OrderRequestId = orderRequestId
                DBHelper.Load(orderRequest)

                filters.Add(New Filter("OrderRequestId", OperatorType.Equal, orderRequestId))

                orderRequest.OrderItems = New OrderItems

                DBHelper.Search(Mapping.OrderItemMapping.GetMappings(), orderRequest.OrderItems, filters)

                Return orderRequest

            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Loads the packaging row keyed by product id and packaging code. The object is returned
        ''' as Load left it, with no check for a missing row; IsOrderPackageConfigurationExists is
        ''' the separate existence test.
        ''' </summary>
        Public Function GetOrderPackaging(ByVal productId As Integer, ByVal packaging As String) As OrderPackagingItem

            Try

                Dim orderPackagingItem As New OrderPackagingItem()
                With orderPackagingItem
                    .ProductId = productId
                    .Packaging = packaging
                End With
                DBHelper.Load(orderPackagingItem)

                Return orderPackagingItem

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Saves one order item on its own, with no transaction, and returns it.
        ''' </summary>
        Public Function SaveOrderItem(ByVal orderItem As OrderItem) As OrderItem

            Try

                DBHelper.Save(orderItem)

                Return (orderItem)

            Catch ex As Exception
                Throw ex
            Finally

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Saves the header and then each attached item in one transaction. No key is copied from
        ''' the header onto the items here. When OrderItems is Nothing, only the header is saved.
        ''' </summary>
        Public Function SaveOrderRequest(ByVal orderRequest As OrderRequest) As OrderRequest

            Try

                DBHelper.BeginTrans()

                DBHelper.Save(orderRequest)

                If Not (orderRequest.OrderItems Is Nothing) Then

                    For Each orderItem As OrderItem In orderRequest.OrderItems

                        DBHelper.Save(orderItem)

                    Next

                End If

                DBHelper.CommitTrans()

                Return orderRequest

            Catch ex As Exception

                DBHelper.RollbackTrans()

                Throw ex

            Finally

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Deletes the given order item directly, without reloading it first.
        ''' </summary>
        Public Sub DeleteOrderItem(ByVal orderItem As OrderItem)

            Try

                DBHelper.Delete(orderItem)

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Lists pending breast pump receipts whose SubClassUseCode equals the given value exactly.
        ''' </summary>
        Public Function GetBreastPumpPendingReceiptsListItems(ByVal subClassUse As String) As BreastPumpPendingReceiptsListItems

            Dim filters As New Filters
            Dim BreastPumpPendingReceiptsListItems As New BreastPumpPendingReceiptsListItems()

            Try

                filters.Add(New Filter("SubClassUseCode", OperatorType.Equal, subClassUse))

                DBHelper.Search(Mapping.BreastPumpPendingReceiptsListItemMapping.GetMappings(), BreastPumpPendingReceiptsListItems, filters)

                Return BreastPumpPendingReceiptsListItems

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Returns every supplier with no condition.
        ''' </summary>
        Public Function GetSuppliers() As ExternalVendors

            Dim externalVendors As New ExternalVendors()

            Try

                DBHelper.Search(Mapping.ExternalVendorMapping.GetMappings(), externalVendors)

                Return externalVendors

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Returns every packaging configuration with no condition.
        ''' </summary>
        Public Function GetPackagingConfigurations() As OrderPackagingItems

            Dim filters As New Filters()
            Dim orderPackagingItems As New OrderPackagingItems()

            Try
                DBHelper.Search(Mapping.OrderPackagingItemMapping.GetMappings(),
                                orderPackagingItems)

                Return orderPackagingItems

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Deletes the given packaging row directly, without reloading it first.
        ''' </summary>
        Public Sub DeleteOrderPackaging(ByVal OrderPackagingItem As OrderPackagingItem)

            Try

                DBHelper.Delete(OrderPackagingItem)

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Saves the packaging row with no transaction of its own and returns it.
        ''' </summary>
        Public Function SaveOrderPackaging(ByVal orderPackagingItem As OrderPackagingItem) As OrderPackagingItem

            Try

                DBHelper.Save(orderPackagingItem)
                Return orderPackagingItem

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Loads the product by id, then deletes it, outside any transaction of its own.
        ''' </summary>
        Public Sub DeleteProduct(ByVal productId As Integer)

            Dim product As New Product

            Try

                product.ProductId = productId
                DBHelper.Load(product)

                DBHelper.Delete(product)

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub
        ''' <summary>
        ''' Loads the supplier by ExternalVendorId, then deletes it, outside any transaction of its
        ''' own.
        ''' </summary>
        Public Sub DeleteSupplier(ByVal supplierId As Integer)

            Dim supplier As New ExternalVendor

            Try

                supplier.ExternalVendorId = supplierId
                DBHelper.Load(supplier)

                DBHelper.Delete(supplier)

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Loads an inventory header and attaches all of its units. An id that leaves the loaded
        ''' object marked IsNew raises "Invalid inventory Id", which the Catch rethrows.
        ''' </summary>
        Public Function GetInventory(ByVal inventoryId As Integer) As Inventory
            Dim inventory As New Inventory()
            Try

                inventory.InventoryId = inventoryId

                DBHelper.Load(inventory)

                If inventory.IsNew Then

                    Throw (New Exception("Invalid inventory Id"))

                End If

                'Get the inventory items
                Dim filters As New Filters
                ' Units are matched on InventoryId alone, so every unit at every location comes
                ' back.
                filters.Add(New Filter("InventoryId", OperatorType.Equal, inventoryId))
                Dim inventoryItems As New InventoryItems
                DBHelper.Search(Mapping.InventoryItemMapping.GetMappings, inventoryItems, filters)

                If (Not inventoryItems Is Nothing) Then

                    inventory.InventoryItems = inventoryItems

                End If

            Catch ex As Exception
                Throw ex
            Finally

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If

            End Try

            Return inventory

        End Function

        ''' <summary>
        ''' Saves a unit and a history row. When no transaction is open, it starts one and commits
        ''' or rolls back itself. When called from SaveInventory, it joins the caller's transaction
        ''' and leaves both steps to the caller.
        ''' </summary>
        Public Function SaveInventoryItem(ByVal inventoryItem As InventoryItem, ByVal productId As Integer) As InventoryItem

            Dim alreadyInTx As Boolean = False

            Try

                ' A Nothing Transaction means no caller began one. alreadyInTx is True exactly
                ' when this call began the transaction itself, so only that case commits or rolls
                ' back below.
                If (DBHelper.Transaction Is Nothing) Then
                    DBHelper.BeginTrans()
                    alreadyInTx = True
                End If

                DBHelper.Save(inventoryItem)

                Dim itemHistory As New InventoryItemHistory

                itemHistory.InventoryItemId = inventoryItem.InventoryItemId
                itemHistory.InventoryId = inventoryItem.InventoryId
                itemHistory.ProductId = productId
                ' The history row's InventoryLocationId is set to 1 here, regardless of the unit's
                ' own InventoryLocationId.
                itemHistory.InventoryLocationId = 1
                itemHistory.SerialNumber = inventoryItem.SerialNumber
                itemHistory.Status = inventoryItem.Status
                itemHistory.StatusDate = inventoryItem.StatusDate
                itemHistory.ConsignedDate = inventoryItem.ConsignedDate
                itemHistory.LoanedLocation = inventoryItem.LoanedLocation
                DBHelper.Save(itemHistory)

                If (alreadyInTx) Then DBHelper.CommitTrans()

            Catch ex As Exception

                ' When joined to a caller's transaction, the exception is rethrown without a
                ' rollback here; the caller's Catch rolls back the whole batch.
                If (alreadyInTx) Then DBHelper.RollbackTrans()

                Throw ex

            Finally

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If

            End Try

            Return inventoryItem

        End Function

        ''' <summary>
        ''' Loads one unit by id and raises ApplicationException "Invalid Inventory Item ID" when
        ''' Load leaves it marked IsNew.
        ''' </summary>
        Public Function GetInventoryItem(ByVal inventoryItemId As Integer) As InventoryItem

            Dim inventoryItem As New InventoryItem()

            Try

                inventoryItem.InventoryItemId = inventoryItemId
                DBHelper.Load(inventoryItem)

                If (inventoryItem.IsNew) Then

                    Throw New ApplicationException("Invalid Inventory Item ID")

                End If

            Catch ex As Exception
                Throw ex
            End Try

            Return inventoryItem

        End Function

        ''' <summary>
        ''' Loads one product by id and raises ApplicationException "Invalid Product ID" when Load
        ''' leaves it marked IsNew.
        ''' </summary>
        Public Function GetProduct(ByVal productID As Integer) As Product

            Dim product As New Product()

            Try

                product.ProductId = productID
                DBHelper.Load(product)

                If (product.IsNew) Then

                    Throw New ApplicationException("Invalid Product ID")

                End If

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return product

        End Function

        ''' <summary>
        ''' Returns every BF inventory row with no condition.
        ''' </summary>
        Public Function GetAllBFInventoryListItems() As BFInventoryListItems

            Dim bfInventoryListItems As New BFInventoryListItems()

            Try

                DBHelper.Search(Mapping.BFInventoryListItemMapping.GetMappings(),
                                bfInventoryListItems)

            Catch ex As Exception
                Throw ex
            End Try

            Return bfInventoryListItems

        End Function

        ''' <summary>
        ''' Loads the order request header by id, then deletes it, outside any transaction of its
        ''' own.
        ''' </summary>
        Public Sub DeleteOrderRequest(ByVal orderRequestId As Integer)

            Try
                Dim OrderRequest As New OrderRequest()
                OrderRequest.OrderRequestId = orderRequestId
                DBHelper.Load(OrderRequest)
                DBHelper.Delete(OrderRequest)
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Returns every multiple-use breast pump detail row with no condition.
        ''' </summary>
        Public Function GetMultipleUseBreastpumpDetailListItems() As MultiuseBreastpumpDetailListItems

            Dim multiuseBreastpumpDetailListItems As New MultiuseBreastpumpDetailListItems()

            Try

                DBHelper.Search(Mapping.MultiuseBreastpumpDetailListItemMapping.GetMappings(), multiuseBreastpumpDetailListItems)

                Return multiuseBreastpumpDetailListItems

            Catch ex As Exception
                Throw ex
            End Try

        End Function

        ''' <summary>
        ''' Sums the quantity of every receipt recorded for one order item. Example: receipts of 4
        ''' and 3 give 7. With no receipts the result is 0, because qty starts at its Integer
        ''' default.
        ''' </summary>
        Public Function GetPriorQuantityReceived(ByVal orderRequestId As Integer, ByVal orderItemId As Integer) As Integer

            Dim filters As New Filters()

            Dim qty As Integer
            Dim orderRequestItemReceivedList As New OrderItemReceiveds()

            Try

                filters.Add(New Filter("OrderRequestId", OperatorType.Equal, orderRequestId))
                filters.Add(New Filter("OrderItemId", OperatorType.Equal, orderItemId))

                DBHelper.Search(Mapping.OrderItemReceivedMapping.GetMappings(), orderRequestItemReceivedList, filters)

                For Each orderItemReceivedItem As OrderItemReceived In orderRequestItemReceivedList

                    qty = qty + orderItemReceivedItem.Quantity

                Next

                Return qty

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Gathers the data for an order form: the order header, its supplier loaded by the
        ''' header's ExternalVendorId, and report rows whose OrderNumber equals the request id.
        ''' </summary>
        Public Function GetOrderFormInfo(ByVal orderNumber As Integer) As OrderFormInfo

            Dim filters As New Filters()
            Dim OrderFormInfo As New OrderFormInfo()
            Dim orderRequest As New OrderRequest
            Dim externalVendor As New ExternalVendor()
            Dim orderItemReportListItems As New OrderItemReportListItems()

            Try

                orderRequest.OrderRequestId = orderNumber
                DBHelper.Load(orderRequest)

                OrderFormInfo.OrderRequest = orderRequest

                If Not (orderRequest Is Nothing) Then

                    externalVendor.ExternalVendorId = orderRequest.ExternalVendorId
                    DBHelper.Load(externalVendor)
                    OrderFormInfo.Supplier = externalVendor

                End If

                filters.Add(New Filter("OrderNumber", OperatorType.Equal, orderNumber))

                DBHelper.Search(Mapping.OrderItemReportListItemMapping.GetMappings(), orderItemReportListItems, filters)

                OrderFormInfo.OrderItemReportListItems = orderItemReportListItems

                Return OrderFormInfo

            Catch ex As Exception
                Throw ex
            Finally

                ' Clearing these locals does not affect the returned OrderFormInfo, which keeps
                ' its own references to the header, supplier and report rows.
                orderRequest = Nothing
                externalVendor = Nothing
                orderItemReportListItems = Nothing
                filters = Nothing

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Builds a report query over a set of agency and service-site pairs, optional subclass use
        ''' and type, and an inclusive TransactionDate range.
        ''' </summary>
        Public Function GetBPInventoryReportListItems(ByVal serviceSiteIds() As String, _
                                                      ByVal subClassUse As String, _
                                                      ByVal subClassType As String, _
                                                          ByVal fromDate As DateTime, _
                                                          ByVal toDate As DateTime) As BPInventoryReportListItems
            Dim result As BPInventoryReportListItems = New BPInventoryReportListItems()
            Try
                Dim filters As New Filters
                Dim agencyServicesiteFilters As Filters = New Filters
                ' Each serviceSiteIds entry has the form "agency,site". The two parts are joined
                ' with And and the pairs with Or. For example, {"12,3","12,4"} yields (AgencyID =
                ' 12 And ServiceSiteId = 3) Or (AgencyID = 12 And ServiceSiteId = 4). An entry
                ' without a comma makes ss(1) raise IndexOutOfRangeException.
                For Each s As String In serviceSiteIds
                    Dim ss() As String = s.Split(",")
                    Dim agencyServiceSiteFilter As Filters = New Filters
                    agencyServiceSiteFilter.Add(New Filter("AgencyID", OperatorType.Equal, ss(0)))
                    agencyServiceSiteFilter.Add(New Filter("ServiceSiteId", OperatorType.Equal, ss(1)))
                    agencyServicesiteFilters.Add(agencyServiceSiteFilter, ComparerType.Or)
                Next
                filters.Add(agencyServicesiteFilters)
                ' A blank or all-space value skips its condition. The two date bounds are always
                ' added, so both fromDate and toDate take part in every search.
                If subClassUse.Trim.Length <> 0 Then
                    filters.Add(New Filter("SubClassUseCode", OperatorType.Equal, subClassUse))
                End If
                If subClassType.Trim.Length <> 0 Then
                    filters.Add(New Filter("SubClassUseType", OperatorType.Equal, subClassType))
                End If
                filters.Add(New Filter("TransactionDate", OperatorType.GreaterThanEqual, fromDate))
                filters.Add(New Filter("TransactionDate", OperatorType.LessThanEqual, toDate))
                DBHelper.Search(Mapping.BPInventoryReportListItemMapping.GetMappings(), result, filters)
                Return result
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' SubClass is always matched. Subclass use and type are added only when they are non-blank
        ''' after trimming.
        ''' </summary>
        Public Function GetInventoryInfo(ByVal subClass As String, _
                                            ByVal subClassUse As String, _
                                            ByVal subClassType As String) As InventoryInfo

            Try

                Dim filters As New Filters
                Dim inventoryInfo As New InventoryInfo()
                Dim inventoryReportListItems As New InventoryReportListItems()
                Dim receivedItems As New InventoryReceivedItems()

                filters.Add(New Filter("SubClass", OperatorType.Equal, subClass))

                If subClassUse.Trim.Length > 0 Then
                    filters.Add(New Filter("SubClassUseCode", OperatorType.Equal, subClassUse))
                End If

                If subClassType.Trim.Length > 0 Then
                    filters.Add(New Filter("SubClassUseType", OperatorType.Equal, subClassType))
                End If

                DBHelper.Search(Mapping.InventoryReportListItemMapping.GetMappings(), inventoryReportListItems, filters)

                ' Received items are loaded with no filter, so they are not limited to the
                ' subclass chosen above.
                DBHelper.Search(Mapping.InventoryReceivedItemMapping.GetMappings(), receivedItems)

                inventoryInfo.InventoryReportListItems = inventoryReportListItems
                inventoryInfo.InventoryReceivedItems = receivedItems

                filters = Nothing
                receivedItems = Nothing
                inventoryReportListItems = Nothing

                Return inventoryInfo

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Matches any of the given subclasses and any of the given product ids: each list becomes
        ''' an Or group, and the two groups are joined with And. Example: subclasses {A} and
        ''' products {5,6} give SubClass = A And (ProductId = 5 Or ProductId = 6). Received items
        ''' are again loaded unfiltered.
        ''' </summary>
        Public Function GetBFInventoryInfo(ByVal subClass As String(), ByVal productIds As String()) As InventoryInfo

            Try

                Dim filters As New Filters
                Dim inventoryInfo As New InventoryInfo()
                Dim inventoryReportListItems As New InventoryReportListItems()
                Dim receivedItems As New InventoryReceivedItems()

                Dim subClassFilters = New Filters()
                For i As Integer = 0 To subClass.Length - 1
                    subClassFilters.Add(New Filter("SubClass", OperatorType.Equal, subClass(i).ToString), ComparerType.Or)
                Next
                filters.Add(subClassFilters, ComparerType.And)

                Dim productIdsFilters = New Filters()
                For j As Integer = 0 To productIds.Length - 1
                    productIdsFilters.Add(New Filter("ProductId", OperatorType.Equal, productIds(j).ToString), ComparerType.Or)
                Next
                filters.Add(productIdsFilters, ComparerType.And)

                DBHelper.Search(Mapping.InventoryReportListItemMapping.GetMappings(), inventoryReportListItems, filters)
                DBHelper.Search(Mapping.InventoryReceivedItemMapping.GetMappings(), receivedItems)
                inventoryInfo.InventoryReportListItems = inventoryReportListItems
                inventoryInfo.InventoryReceivedItems = receivedItems
                filters = Nothing
                productIdsFilters = Nothing
                receivedItems = Nothing
                inventoryReportListItems = Nothing
                Return inventoryInfo

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Uses In filters on the service site and product id arrays plus an inclusive
        ''' ConsignedDate range, and joins all four conditions with And.
        ''' </summary>
        Public Function GetBFInventoryConsignedReportListItems(ByVal clinicIds() As String, ByVal productIds() As String, _
                                                          ByVal fromDate As DateTime, _
                                                          ByVal toDate As DateTime) As BFInventoryConsignedReportListItems
            Dim result As BFInventoryConsignedReportListItems = New BFInventoryConsignedReportListItems()
            Dim filters As New Filters
            Try


                filters.Add(New Filter("ServiceSiteId", OperatorType.In, clinicIds), ComparerType.And)
                filters.Add(New Filter("ProductId", OperatorType.In, productIds), ComparerType.And)
                filters.Add(New Filter("ConsignedDate", OperatorType.GreaterThanEqual, fromDate), ComparerType.And)
                filters.Add(New Filter("ConsignedDate", OperatorType.LessThanEqual, toDate), ComparerType.And)
                DBHelper.Search(Mapping.BFInventoryConsignedReportListItemMapping.GetMappings(), result, filters)
                Return result
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function


        ''' <summary>
        ''' Returns True when some unit of this inventory has exactly this serial number, and False
        ''' otherwise.
        ''' </summary>
        Public Function DoesInventoryItemExists(ByVal inventoryId As Integer, ByVal serialNo As String) As Boolean

            Try

                Dim filters As New Filters()
                Dim items As New InventoryItems()

                filters.Add(New Filter("InventoryId", OperatorType.Equal, inventoryId))
                filters.Add(New Filter("SerialNumber", OperatorType.Equal, serialNo))
                DBHelper.Search(Mapping.InventoryItemMapping.GetMappings(), items, filters)

                If (CType(items, ArrayList).Count > 0) Then

                    Return True

                End If

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

            Return False

        End Function

        ''' <summary>
        ''' Returns the supplier with this ExternalVendorId, or Nothing when there is none.
        ''' </summary>
        Public Function GetSupplier(ByVal externalVendorId As Integer) As ExternalVendor

            Try

                Dim suppliers As New ExternalVendors()
                Dim filters As New Filters()

                filters.Add(New Filter("ExternalVendorId", OperatorType.Equal, externalVendorId))

                DBHelper.Search(Mapping.ExternalVendorMapping.GetMappings(), suppliers, filters)

                filters = Nothing

                If (CType(suppliers, ArrayList).Count > 0) Then

                    Return (suppliers(0))

                Else

                    Return Nothing

                End If

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Maps a LocationId to its first InventoryLocation, or Nothing when there is none.
        ''' </summary>
        Public Function GetInventoryLocation(ByVal locationID As Integer) As InventoryLocation

            Try
                Dim inventoryLocations As New InventoryLocations()
                Dim filters As New Filters()
                filters.Add(New Filter("LocationId", OperatorType.Equal, locationID))
                DBHelper.Search(Mapping.InventoryLocationMapping.GetMappings(), inventoryLocations, filters)
                filters = Nothing
                If inventoryLocations.Count > 0 Then
                    Return inventoryLocations(0)
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Returns the consigned row for one inventory at one inventory location, or Nothing. The
        ''' parameter order is location first, inventory second, unlike the callers'
        ''' product-then-location order.
        ''' </summary>
        Public Function GetInventoryConsigned(ByVal inventoryLocationID As Integer, ByVal inventoryID As Integer) As InventoryConsigned

            Try
                Dim inventoryConsignedItems As New InventoryConsignedItems()
                Dim filters As New Filters()
                filters.Add(New Filter("InventoryLocationId", OperatorType.Equal, inventoryLocationID))
                filters.Add(New Filter("InventoryId", OperatorType.Equal, inventoryID))
                DBHelper.Search(Mapping.InventoryConsignedMapping.GetMappings(), inventoryConsignedItems, filters)
                filters = Nothing
                If inventoryConsignedItems.Count > 0 Then
                    Return inventoryConsignedItems(0)
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Chains three lookups: product to its first Inventory, LocationId to its
        ''' InventoryLocation, then the consigned row for that pair. A missing inventory or location
        ''' makes the property read raise NullReferenceException. A missing consigned row returns
        ''' Nothing.
        ''' </summary>
        Public Function GetInventoryConsignedForProductClinic(ByVal productID As Integer, ByVal locationID As Integer) As InventoryConsigned
            Try

                Dim consigned As New InventoryConsigned
                Dim inventoryID As Integer = Nothing
                Dim locationIDinventoryLocation As Integer = Nothing

                inventoryID = GetInventoryForProduct(productID).InventoryId
                locationIDinventoryLocation = GetInventoryLocation(locationID).InventoryLocationId
                consigned = GetInventoryConsigned(locationIDinventoryLocation, inventoryID)

                Return consigned

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Collects issuances of a product's inventory to customers tied to a location's agency and
        ''' service site, in two groups. The first is customers whose StateWicId belongs to a member
        ''' at that site. The second is customers whose BFCounselorId appears in counselor contacts
        ''' for such members.
        ''' </summary>
        Public Function GetInventoryIssuedForProductClinic(ByVal productID As Integer, ByVal locationID As Integer) As InventoryIssuedListItems
            Try

                Dim agencyID As String = ""
                Dim serviceSiteID As String = ""
                Dim inventoryID As Integer = Nothing
                Dim slctCustomerIDs As DataSet
                Dim selectCustomerIdsFromState As String = ""
                Dim arrCustomerID As New ArrayList
                Dim arrcustomerIDFromState As New ArrayList
                Dim issuedItems As New InventoryIssuedListItems
                Dim issuedItemsCustomerFromState As New InventoryIssuedListItems
                Dim issuedItmCllect As New InventoryIssuedListItems
                Dim filters As New Filters
                Dim customerCount As Integer

                inventoryID = GetInventoryForProduct(productID).InventoryId
                ' The location's agency and service site are read with scalar queries. Any single
                ' quotes in them are then doubled so the values can sit inside the quoted literals
                ' of the customer queries below.
                agencyID = DBHelper.ExecuteScalar("select agencyid from location where locationid = '" & locationID & "'")
                serviceSiteID = DBHelper.ExecuteScalar("select servicesiteid from location where locationid = '" & locationID & "'")
                agencyID = Replace(agencyID, "'", "''")
                serviceSiteID = Replace(serviceSiteID, "'", "''")
                selectCustomerIdsFromState = "select CUSTOMERID from CUSTOMER where STATEWICID in (select STATEWICID from MEMBER where AGENCYID = '" & agencyID & "' and SERVICESITEID = '" & serviceSiteID & "')"
                slctCustomerIDs = DBHelper.ExecuteDataSet(selectCustomerIdsFromState)

                'select itms issued to state
                If Not slctCustomerIDs Is Nothing AndAlso slctCustomerIDs.Tables(0).Rows.Count > 0 Then

                    For rowCount As Integer = 0 To slctCustomerIDs.Tables(0).Rows.Count - 1

                        arrCustomerID.Add(slctCustomerIDs.Tables(0).Rows(rowCount).Item("CUSTOMERID"))

                    Next

                    ' The In filter runs only when the customer query returned rows, so an empty
                    ' id list is never sent to Search.
                    filters.Add(New Filter("InventoryId", OperatorType.Equal, inventoryID))
                    filters.Add(New Filter("CustomerId", OperatorType.In, arrCustomerID.ToArray))

                    DBHelper.Search(Mapping.InventoryIssuedListItemMapping.GetMappings(), issuedItems, filters)
                End If

                ' Second group: customers linked through BFCOUNSELORID to counselors who have
                ' contact records with members of the same agency and service site.
                selectCustomerIdsFromState = "select CUSTOMERID from CUSTOMER where BFCOUNSELORID in (select distinct(BFCOUNSELORID) from BFCOUNSELORCONTACT where STATEWICID in (select STATEWICID from MEMBER where AGENCYID = '" & agencyID & "' and SERVICESITEID = '" & serviceSiteID & "'))"
                slctCustomerIDs = DBHelper.ExecuteDataSet(selectCustomerIdsFromState)
                'select item issued cosensor form related to this agency servicesite
                If Not slctCustomerIDs Is Nothing AndAlso slctCustomerIDs.Tables(0).Rows.Count > 0 Then

                    For rowCount As Integer = 0 To slctCustomerIDs.Tables(0).Rows.Count - 1

                        arrcustomerIDFromState.Add(slctCustomerIDs.Tables(0).Rows(rowCount).Item("CUSTOMERID"))

                    Next

                    ' A new Filters replaces the first group's, so the second search is not
                    ' combined with the first group's customer ids.
                    filters = New Filters
                    filters.Add(New Filter("InventoryId", OperatorType.Equal, inventoryID))
                    filters.Add(New Filter("CustomerId", OperatorType.In, arrcustomerIDFromState.ToArray))

                    DBHelper.Search(Mapping.InventoryIssuedListItemMapping.GetMappings(), issuedItemsCustomerFromState, filters)
                End If

                filters = Nothing

                ' The results hold the first group followed by the second. No duplicates are
                ' removed between the two groups.
                For count As Integer = 0 To issuedItems.Count - 1

                    issuedItmCllect.Add(issuedItems(count))

                Next

                For count As Integer = 0 To issuedItemsCustomerFromState.Count - 1

                    issuedItmCllect.Add(issuedItemsCustomerFromState(count))

                Next

                Return issuedItmCllect

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Returns every inventory location with no condition.
        ''' </summary>
        Public Function GetInventoryLocations() As InventoryLocations

            Dim inventoryLocations As New InventoryLocations()
            Try
                DBHelper.Search(Mapping.InventoryLocationMapping.GetMappings(), inventoryLocations)
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
            Return inventoryLocations
        End Function
        ''' <summary>
        ''' Looks up location machine rows whose Name equals MachineID exactly.
        ''' </summary>
        Public Function GetInventoryLocationMachines(ByVal MachineID As String) As InventoryLocationMachines

            Dim inventoryLocationMachines As New InventoryLocationMachines()
            Dim filters As New Filters
            Try
                filters.Add(New Filter("Name", OperatorType.Equal, MachineID))
                DBHelper.Search(Mapping.InventoryLocationMachineMapping.GetMappings(), inventoryLocationMachines, filters)
            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
            Return inventoryLocationMachines
        End Function

        ''' <summary>
        ''' Consigns stock to an inventory location in one transaction. A tracked unit is moved to
        ''' the location and gets a history row. Untracked stock is taken out of QuantityinStock. In
        ''' both cases the location's consigned count grows by quantity and a consigned transaction
        ''' row is written.
        ''' </summary>
        Public Sub ConsignBFInventory(ByVal bfInventoryListItem As BFInventoryListItem, _
                                     ByVal locationId As Integer, ByVal quantity As Integer)

            Dim inventory As Inventory
            Dim consigned As New InventoryConsigned
            Dim consignedTrans As New InventoryConsignedTrans
            Dim inventoryItem As InventoryItem

            Try

                DBHelper.BeginTrans()

                If bfInventoryListItem.IsTracked Then

                    inventoryItem = New InventoryItem
                    inventoryItem.InventoryItemId = bfInventoryListItem.InventoryItemId
                    DBHelper.Load(inventoryItem)
                    ' locationId is stored directly as InventoryLocationId here, unlike
                    ' SaveInventoryReplacement, which first translates a LocationId.
                    inventoryItem.InventoryLocationId = locationId

                    ' A unit whose list row already says StatusIssued is moved but keeps its
                    ' status and status date. Any other unit becomes StatusConsigned as of today.
                    If bfInventoryListItem.Status <> StatusIssued Then

                        inventoryItem.Status = StatusConsigned
                        inventoryItem.StatusDate = Today

                    End If

                    DBHelper.Save(inventoryItem)

                    Dim itemHistory As New InventoryItemHistory
                    itemHistory.InventoryItemId = inventoryItem.InventoryItemId
                    itemHistory.InventoryId = inventoryItem.InventoryId
                    itemHistory.ProductId = bfInventoryListItem.ProductId
                    itemHistory.InventoryLocationId = inventoryItem.InventoryLocationId
                    itemHistory.SerialNumber = inventoryItem.SerialNumber
                    itemHistory.Status = inventoryItem.Status
                    itemHistory.StatusDate = inventoryItem.StatusDate
                    itemHistory.ConsignedDate = inventoryItem.ConsignedDate
                    itemHistory.LoanedLocation = inventoryItem.LoanedLocation
                    DBHelper.Save(itemHistory)

                Else
                    inventory = New Inventory
                    inventory.InventoryId = bfInventoryListItem.InventoryID
                    DBHelper.Load(inventory)
                    ' Only the untracked path reduces stock; for a tracked unit QuantityinStock is
                    ' left alone. Example: stock of 10 and a quantity of 2 leaves 8.
                    inventory.QuantityinStock -= quantity
                    DBHelper.Save(inventory)
                End If

                consigned.InventoryId = bfInventoryListItem.InventoryID
                consigned.InventoryLocationId = locationId

                DBHelper.Load(consigned)

                ' A consigned row that does not exist yet starts at quantity, and an existing one
                ' is increased by it. Example: an existing count of 3 plus a quantity of 2 becomes
                ' 5.
                If consigned.IsNew Then

                    consigned.Quantity = quantity

                    DBHelper.Save(consigned)

                Else

                    consigned.Quantity = consigned.Quantity + quantity

                    DBHelper.Save(consigned)

                End If

                consignedTrans.InventoryId = consigned.InventoryId
                consignedTrans.InventoryLocationId = consigned.InventoryLocationId
                consignedTrans.ConsignedDate = Now.Date
                consignedTrans.Quantity = quantity
                DBHelper.Save(consignedTrans)
                DBHelper.CommitTrans()
            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                inventoryItem = Nothing
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Records a return to the manufacturer in one transaction. For a tracked consigned unit,
        ''' the unit is retired and removed from its location's consigned count, and a history row
        ''' is written for every tracked unit. For untracked stock, the returned quantity comes off
        ''' QuantityinStock.
        ''' </summary>
        Public Function ReturnToManufacturer(ByVal inventoryReturnedItem As InventoryReturnedItem, _
                                        ByVal inventoryId As Integer, _
                                        ByVal isTracked As Boolean, _
                                        ByVal inventoryItemId As Integer, _
                                        ByVal inventoryItemStatus As String) As InventoryReturnedItem
            Try

                DBHelper.BeginTrans()

                DBHelper.Save(inventoryReturnedItem)

                If isTracked Then
                    Dim item As InventoryItem
                    item = New InventoryItem
                    item.InventoryItemId = inventoryItemId
                    DBHelper.Load(item)
                    ' Retirement depends on the inventoryItemStatus argument, not on the stored
                    ' status. A unit passed with any other status keeps its status and consigned
                    ' count, and the history row then records its unchanged state.
                    If inventoryItemStatus = StatusConsigned Then
                        item.Status = StatusRetired
                        item.StatusDate = Today
                        DBHelper.Save(item)

                        Dim consigned As New InventoryConsigned
                        consigned.InventoryId = item.InventoryId
                        consigned.InventoryLocationId = item.InventoryLocationId
                        DBHelper.Load(consigned)
                        ' The count is keyed by the reloaded unit's own inventory and location.
                        ' One unit leaves per call, so a count of 4 becomes 3.
                        consigned.Quantity = consigned.Quantity - 1
                        DBHelper.Save(consigned)
                    End If


                    'Insert into item history loan.
                    Dim itemHistory As New InventoryItemHistory
                    itemHistory.InventoryItemId = item.InventoryItemId
                    itemHistory.InventoryId = item.InventoryId
                    itemHistory.ProductId = inventoryReturnedItem.ProductId
                    itemHistory.InventoryLocationId = item.InventoryLocationId
                    itemHistory.SerialNumber = item.SerialNumber
                    itemHistory.Status = item.Status
                    itemHistory.StatusDate = item.StatusDate
                    itemHistory.ConsignedDate = item.ConsignedDate
                    itemHistory.LoanedLocation = item.LoanedLocation
                    DBHelper.Save(itemHistory)

                Else

                    Dim inventory As New Inventory
                    inventory.InventoryId = inventoryId
                    DBHelper.Load(inventory)
                    ' The inventory is loaded by the inventoryId argument, not from the returned
                    ' item. Example: a QuantityinStock of 10 and a returned quantity of 3 leave 7.
                    inventory.QuantityinStock = inventory.QuantityinStock - inventoryReturnedItem.Quantity
                    DBHelper.Save(inventory)
                    inventory = Nothing

                End If

                DBHelper.CommitTrans()

            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try
            Return inventoryReturnedItem
        End Function

        ''' <summary>
        ''' Marks every item of an order as fully received in one transaction. For each item, the
        ''' remainder not yet received is recorded as a receipt dated dateReceived. The item then
        ''' gets the food funds flag, the completed status and today's date. Finally the order
        ''' header gets its completed status.
        ''' </summary>
        Public Sub MarkFullItemReceived(ByVal orderRequestId As Integer, ByVal dateReceived As Date, ByVal useFoodFunds As Boolean)

            Dim orderItemReceived As OrderItemReceived
            Dim orderItems As New OrderItems
            Dim orderRequest As New OrderRequest

            Dim filters As New Filters()
            Dim totalQuantityReceived As Integer
            Dim remainingQuantity As Integer
            Dim quanitityQuery As String

            Try

                DBHelper.BeginTrans()

                filters.Add(New Filter("OrderRequestId", OperatorType.Equal, orderRequestId))

                DBHelper.Search(Mapping.OrderItemMapping.GetMappings(), orderItems, filters)

                For Each orderItem As OrderItem In orderItems

                    ' The scalar sum uses isnull, so an item with no receipts yields 0. Example:
                    ' 12 ordered with receipts totalling 5 records a new receipt of 7.
                    quanitityQuery = "Select isnull(sum(quantity),0) from OrderItemReceived where orderrequestid = " & orderItem.OrderRequestId & " and  orderitemID = " & orderItem.OrderItemId
                    totalQuantityReceived = DBHelper.ExecuteScalar(quanitityQuery)
                    remainingQuantity = orderItem.Quantity - totalQuantityReceived

                    ' Items already fully received, or over-received, are skipped and keep their
                    ' existing status and food funds flag. The header below is marked completed
                    ' either way.
                    If remainingQuantity > 0 Then
                        orderItemReceived = New OrderItemReceived
                        orderItemReceived.OrderRequestId = orderItem.OrderRequestId
                        orderItemReceived.OrderItemId = orderItem.OrderItemId
                        orderItemReceived.Quantity = remainingQuantity
                        orderItemReceived.ReceivedDate = dateReceived
                        DBHelper.Save(orderItemReceived)

                        orderItem.FoodFundsUsed = useFoodFunds
                        orderItem.StatusCode = OrderItemStatusCompleted
                        orderItem.StatusDate = Today

                        DBHelper.Save(orderItem)
                    End If

                Next

                ' The header is reloaded by the argument's id after the loop, so its completed
                ' status is saved on the stored row within the same transaction.
                orderRequest.OrderRequestId = orderRequestId
                DBHelper.Load(orderRequest)
                orderRequest.StatusCode = OrderItemReceivedStatusCompleted
                DBHelper.Save(orderRequest)

                DBHelper.CommitTrans()

            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally

                orderItemReceived = Nothing
                filters = Nothing
                orderItems = Nothing
                orderRequest = Nothing

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If

            End Try

        End Sub

        ''' <summary>
        ''' Saves a receipt and its item as the caller passed them. It then reloads the header of
        ''' that item's order and sets the caller-supplied status. All three happen in one
        ''' transaction, so a failure leaves none of them changed.
        ''' </summary>
        Public Sub MarkItemReceived(ByVal orderItemReceived As OrderItemReceived, ByVal orderItem As OrderItem, ByVal orderRequestStatus As String)

            Try

                DBHelper.BeginTrans()

                DBHelper.Save(orderItemReceived)

                DBHelper.Save(orderItem)

                Dim orderRequest As New OrderRequest()

                orderRequest.OrderRequestId = orderItem.OrderRequestId
                DBHelper.Load(orderRequest)

                orderRequest.StatusCode = orderRequestStatus

                DBHelper.Save(orderRequest)

                DBHelper.CommitTrans()

            Catch ex As Exception
                DBHelper.RollbackTrans()
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Returns True when any unit is assigned to the inventory location, and False when none
        ''' is.
        ''' </summary>
        Public Function IsInventoryLocationAllocated(ByVal inventoryLocationId As Integer) As Boolean

            Dim filters As New Filters
            Dim inventoryItems As New InventoryItems()

            Try

                filters.Add(New Filter("InventoryLocationId", OperatorType.Equal, inventoryLocationId))

                DBHelper.Search(Mapping.InventoryItemMapping.GetMappings(), inventoryItems, filters)

                Return (inventoryItems.Count > 0)

            Catch ex As Exception
                Throw ex
            Finally

                filters = Nothing
                inventoryItems = Nothing

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Loads the location by its InventoryLocationId, then deletes it, without a transaction of
        ''' its own.
        ''' </summary>
        Public Sub DeleteInventoryLocation(ByVal inventoryLocationId As Integer)

            Dim inventoryLocation As InventoryLocation

            Try

                inventoryLocation = New InventoryLocation()
                inventoryLocation.InventoryLocationId = inventoryLocationId

                DBHelper.Load(inventoryLocation)
                DBHelper.Delete(inventoryLocation)

            Catch ex As Exception
                Throw ex
            Finally

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If

            End Try

        End Sub

        ''' <summary>
        ''' Saves the location with no transaction of its own and returns it.
        ''' </summary>
        Public Function SaveInventoryLocation(ByVal inventoryLocation As InventoryLocation) As InventoryLocation

            Try

                DBHelper.Save(inventoryLocation)

                Return inventoryLocation

            Catch ex As Exception
                Throw ex
            Finally

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If

            End Try

        End Function

        ''' <summary>
        ''' Saves the location machine with no transaction of its own and returns it.
        ''' </summary>
        Public Function SaveInventoryLocationMachine(ByVal inventoryLocationMachine As InventoryLocationMachine) As InventoryLocationMachine

            Try

                DBHelper.Save(inventoryLocationMachine)

                Return inventoryLocationMachine

            Catch ex As Exception
                Throw ex
            Finally

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If

            End Try

        End Function

        ''' <summary>
        ''' Returns True when a packaging configuration exists for this product id and packaging
        ''' code pair.
        ''' </summary>
        Public Function IsOrderPackageConfigurationExists(ByVal productId As Integer, ByVal packageCode As String) As Boolean

            Dim filters As New Filters
            Dim OrderPackagingItems As New OrderPackagingItems()

            Try

                filters.Add(New Filter("ProductId", OperatorType.Equal, productId))
                filters.Add(New Filter("Packaging", OperatorType.Equal, packageCode))

                DBHelper.Search(Mapping.OrderPackagingItemMapping.GetMappings(), OrderPackagingItems, filters)

                Return (OrderPackagingItems.Count > 0)

            Catch ex As Exception
                Throw ex
            Finally

                filters = Nothing
                OrderPackagingItems = Nothing

                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' A unit counts as active when its stored status is StatusConsigned or StatusIssued.
        ''' Otherwise it is active if any consigned row exists for its inventory at its location,
        ''' whatever that row's quantity.
        ''' </summary>
        Public Function HasInventoryActivity(ByVal inventoryItemId As Integer) As Boolean

            Dim filters As New Filters()

            Dim inventoryItem As New InventoryItem()

            Dim inventoryConsigneditems As New InventoryConsignedItems()

            Try

                inventoryItem.InventoryItemId = inventoryItemId

                DBHelper.Load(inventoryItem)

                If (inventoryItem.Status = StatusConsigned Or inventoryItem.Status = StatusIssued) Then

                    Return True

                Else

                    filters.Add(New Filter("InventoryId", OperatorType.Equal, inventoryItem.InventoryId))
                    filters.Add(New Filter("InventoryLocationId", OperatorType.Equal, inventoryItem.InventoryLocationId))

                    DBHelper.Search(Mapping.InventoryConsignedMapping.GetMappings(), inventoryConsigneditems, filters)

                    If inventoryConsigneditems.Count > 0 Then

                        Return True

                    Else

                        Return False

                    End If

                End If

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Loads the inventory header by id, then deletes it, outside any transaction of its own.
        ''' </summary>
        Public Sub DeleteInventory(ByVal inventoryId As Integer)

            Dim inventory As New Inventory()

            Try

                inventory.InventoryId = inventoryId

                DBHelper.Load(inventory)
                DBHelper.Delete(inventory)

            Catch ex As Exception
                Throw ex
            Finally
                inventory = Nothing
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Deletes one unit and, when it was the last unit of its inventory, deletes the inventory
        ''' header too.
        ''' </summary>
        Public Sub DeleteInventoryItem(ByVal inventoryItemId As Integer)

            Dim inventoryItem As New InventoryItem
            Dim inventoryItems As New InventoryItems()

            Dim filters As New Filters()

            Try

                inventoryItem.InventoryItemId = inventoryItemId
                DBHelper.Load(inventoryItem)

                ' The filter takes InventoryId from the loaded unit before deletion. The search
                ' runs after the delete, so the count excludes this unit. Example: removing the
                ' only unit finds 0 and calls DeleteInventory. No transaction joins these steps
                ' here.
                filters.Add(New Filter("InventoryId", OperatorType.Equal, inventoryItem.InventoryId))

                DBHelper.Delete(inventoryItem)

                DBHelper.Search(Mapping.InventoryItemMapping.GetMappings(), inventoryItems, filters)

                If (inventoryItems.Count = 0) Then

                    Me.DeleteInventory(inventoryItem.InventoryId)

                End If

            Catch ex As Exception
                Throw ex
            Finally
                inventoryItem = Nothing
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Returns the id of the first unit of an inventory, or 0 when it has no units.
        ''' </summary>
        Private Function GetInventoryItemId(ByVal inventoryId As Integer) As Integer

            Dim filters As New Filters()

            Try

                Dim inventoryItemId As Integer
                Dim inventoryItems As New InventoryItems()

                filters.Add(New Filter("InventoryId", OperatorType.Equal, inventoryId))
                DBHelper.Search(Mapping.InventoryItemMapping.GetMappings(), inventoryItems, filters)

                If (inventoryItems.Count > 0) Then

                    inventoryItemId = inventoryItems(0).InventoryItemId

                Else

                    inventoryItemId = 0

                End If

                filters = Nothing
                inventoryItems = Nothing

                Return inventoryItemId

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

        ''' <summary>
        ''' Returns the ProductId of the inventory, or 0 when the id is unknown.
        ''' SaveLoanBreastpumpLocation and RetireInventoryItem call it inside their transactions,
        ''' where its cleanup leaves the connection open.
        ''' </summary>
        Private Function GetProductId(ByVal inventoryId As Integer) As Integer

            Dim filters As New Filters()

            Try

                Dim productId As Integer
                Dim inventories As New Inventories()
                filters.Add(New Filter("InventoryId", OperatorType.Equal, inventoryId))
                DBHelper.Search(Mapping.InventoryMapping.GetMappings(), inventories, filters)

                If (inventories.Count > 0) Then

                    productId = inventories(0).ProductId

                Else

                    productId = 0

                End If

                filters = Nothing
                inventories = Nothing

                Return productId

            Catch ex As Exception
                Throw ex
            Finally
                If (Not (DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End Try

        End Function

#End Region

    End Class

End Namespace
