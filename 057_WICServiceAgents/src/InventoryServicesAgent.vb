' Every public method chooses, per call, between a remote path and a local path by reading
' IsOnLine, which Instance.SetOnline can change on the one shared agent it hands out. Online,
' request objects are turned into XML strings with a Translator and sent to
' ServiceInstance.InventoryServices(), and the XML reply is read back into a Wic.Inventory object
' with fromXML. Offline, a new InventoryManager is created and called with the same arguments and
' objects directly. The agent keeps nothing between calls: each call builds its own Translator or
' InventoryManager. Every caught exception is thrown again, so callers see each failure from
' either path.
Option Explicit On

Imports Wic.Inventory
Imports DRALENIA.BPDS.DataAccess
''' <summary>
''' Methods need no setup or call order; each can be called on its own once an instance exists.
''' </summary>
Public Class InventoryServicesAgent
    Inherits ServiceAgentBase

    Private mOnline As Boolean

#Region "Constructors"
#End Region

#Region "Methods"
    ''' <summary>
    ''' Retrieves products from the data store.
    ''' Returns null if Products are not found.
    ''' </summary>
    ''' <returns>ProductListItems</returns>
    Public Function GetProducts() As ProductListItems

        ' Created before the branch so the online path has an object for fromXML to fill; offline,
        ' this instance is replaced by the manager's result.
        Dim products As New ProductListItems()

        ' The flag is read on every call, so after Instance.SetOnline(False) the next call on the
        ' same shared agent goes to InventoryManager without creating a new agent.
        If Me.IsOnLine() Then

            Try
                Dim oTranslator As New Translator()
                ' The reply goes to fromXML unchecked; GetInventoryForProduct and the methods
                ' after it skip fromXML on an empty reply, but this one does not.
                Dim productsXMLString As String = ServiceInstance.InventoryServices().GetProducts()
                oTranslator.fromXML(productsXMLString, products)
                oTranslator = Nothing

            Catch ex As Exception
                ' The caller gets the same exception object that the service call or fromXML
                ' raised; nothing is logged or replaced here.
                Throw ex
            End Try

        Else
            Try
                Dim inventoryManager As New InventoryManager
                ' Offline the return value is whatever InventoryManager.GetProducts gives back, so
                ' any empty or Nothing result reaches the caller unchanged.
                products = inventoryManager.GetProducts()
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try
        End If
        Return products

    End Function

    ''' <summary>
    ''' Retrieves products from the data store.
    ''' Returns null if Products are not found.
    ''' </summary>
    ''' <returns>ProductClinicListItems</returns>
    Public Function GetProductsAtClinic(ByVal locationId As String) As ProductClinicListItems

        ' Same two-path pattern as GetProducts, with locationId passed through unchanged to the
        ' service or the manager.
        Dim products As New ProductClinicListItems()

        If Me.IsOnLine() Then

            Try
                Dim oTranslator As New Translator()
                Dim productsXMLString As String = ServiceInstance.InventoryServices().GetProductsAtClinic(locationId)
                oTranslator.fromXML(productsXMLString, products)
                oTranslator = Nothing

            Catch ex As Exception
                Throw ex
            End Try

        Else
            Try
                Dim inventoryManager As New InventoryManager
                products = inventoryManager.GetProductsAtClinic(locationId)
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try
        End If
        Return products

    End Function

    ''' <summary>
    ''' Retrieves inventory for a product for all series.
    ''' Returns null if Inventory is not found.
    ''' </summary>
    ''' <returns>Inventory</returns>
    Public Function GetInventoryForProduct(ByVal productId As Integer) As WIC.Inventory.Inventory

        ' Left unassigned here; the online branch creates a blank Inventory and the offline branch
        ' takes the manager's object.
        Dim inventory As WIC.Inventory.Inventory

        If Me.IsOnLine() Then

            Try
                Dim oTranslator As New Translator()
                Dim productsXMLString As String = String.Empty
                ' Creating the object before the call means an empty reply still returns a blank
                ' Inventory rather than Nothing.
                inventory = New WIC.Inventory.Inventory()
                productsXMLString = ServiceInstance.InventoryServices().GetInventoryForProduct(productId)
                ' VB string comparison treats Nothing as equal to String.Empty, so a reply of
                ' either Nothing or "" skips fromXML and returns the blank object from above; a
                ' non-empty reply is parsed into it.
                If productsXMLString <> String.Empty Then
                    oTranslator.fromXML(productsXMLString, inventory)
                End If
                oTranslator = Nothing

            Catch ex As Exception
                Throw ex
            End Try

        Else
            Try
                Dim inventoryManager As New InventoryManager
                ' Offline there is no blank-object fallback; if the manager returns Nothing,
                ' Nothing is returned.
                inventory = inventoryManager.GetInventoryForProduct(productId)
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try
        End If
        Return inventory

    End Function
    ''' <summary>
    ''' Retrieves a InventoryItem for a serial number.
    ''' </summary>
    ''' <returns>InventoryItem</returns>
    Public Function GetInventoryItem(ByVal inventoryId As Integer, ByVal serialNumber As String) As InventoryItem

        Dim inventoryItem As InventoryItem

        If Me.IsOnLine() Then

            Try
                Dim oTranslator As New Translator()
                Dim inventoryItemXML As String = String.Empty
                ' As in GetInventoryForProduct, the blank InventoryItem is what the caller gets
                ' when the service returns an empty or Nothing string.
                inventoryItem = New InventoryItem()
                ' Both keys are sent unchanged; no check on inventoryId or serialNumber is made
                ' here, in either path.
                inventoryItemXML = ServiceInstance.InventoryServices().GetInventoryItem(inventoryId, serialNumber)
                If inventoryItemXML <> String.Empty Then
                    oTranslator.fromXML(inventoryItemXML, inventoryItem)
                End If
                oTranslator = Nothing

            Catch ex As Exception
                Throw ex
            End Try

        Else
            Try
                Dim inventoryManager As New InventoryManager
                inventoryItem = inventoryManager.GetInventoryItem(inventoryId, serialNumber)
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try
        End If
        Return inventoryItem

    End Function

    ''' <summary>
    ''' Retrieves a InventoryConsigned for a product at a clinic.
    ''' </summary>
    ''' <returns>InventoryConsigned</returns>
    Public Function GetInventoryConsignedForProductClinic(ByVal productID As Integer, ByVal clinicID As String) As InventoryConsigned

        Dim inventoryConsigned As InventoryConsigned

        If Me.IsOnLine() Then

            Try
                Dim oTranslator As New Translator()
                Dim inventoryConsignedXML As String = String.Empty
                ' Blank object returned online when the reply for this product and clinic is
                ' empty.
                inventoryConsigned = New InventoryConsigned()
                inventoryConsignedXML = ServiceInstance.InventoryServices().GetInventoryConsignedForProductClinic(productID, clinicID)
                ' Only a non-empty reply is translated; for example a reply of "" returns the
                ' InventoryConsigned created above, with its default values.
                If inventoryConsignedXML <> String.Empty Then
                    oTranslator.fromXML(inventoryConsignedXML, inventoryConsigned)
                End If
                oTranslator = Nothing

            Catch ex As Exception
                Throw ex
            End Try

        Else
            Try
                Dim inventoryManager As New InventoryManager
                inventoryConsigned = inventoryManager.GetInventoryConsignedForProductClinic(productID, clinicID)
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try
        End If
        Return inventoryConsigned

    End Function

    ''' <summary>
    ''' Retrieves a InventoryIssuedListItems for a product at a clinic.
    ''' </summary>
    ''' <returns>InventoryIssuedListItems</returns>
    Public Function GetInventoryIssuedForProductClinic(ByVal productID As Integer, ByVal clinicID As String) As InventoryIssuedListItems

        Dim inventoryIssuedListItems As InventoryIssuedListItems

        If Me.IsOnLine() Then

            Try
                Dim oTranslator As New Translator()
                Dim inventoryConsignedXML As String = String.Empty
                ' An empty or Nothing reply leaves this list unfilled, so the caller receives a
                ' list with whatever a new InventoryIssuedListItems holds.
                inventoryIssuedListItems = New InventoryIssuedListItems()
                inventoryConsignedXML = ServiceInstance.InventoryServices().GetInventoryIssuedForProductClinic(productID, clinicID)
                If inventoryConsignedXML <> String.Empty Then
                    oTranslator.fromXML(inventoryConsignedXML, inventoryIssuedListItems)
                End If
                oTranslator = Nothing


            Catch ex As Exception
                Throw ex
            End Try

        Else
            Try
                Dim inventoryManager As New InventoryManager
                ' The offline manager result replaces the list outright, so the empty-list
                ' fallback applies online only.
                inventoryIssuedListItems = inventoryManager.GetInventoryIssuedForProductClinic(productID, clinicID)
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try
        End If
        Return inventoryIssuedListItems

    End Function


    ''' <summary>
    ''' Retrieves a collection of InventoryIssuedListItems by query criteria.
    ''' Rethrows any error that occurs.
    ''' </summary>
    ''' <param name="startDate">The start date to query.</param>
    ''' <param name="endDate">The end date to query.</param>
    ''' <param name="productTypes">The product types to include with the search.</param>
    ''' <param name="mode">Represents what state of the issuance of the item.</param>
    ''' <param name="stateWicId">The stateWicId to use for the search.</param>
    ''' <returns>List of Issuances</returns>
    Public Function GetIssuanceHistory(ByVal startDate As Date, ByVal endDate As Date, _
         ByVal productTypes As String, ByVal mode As IssuanceTypeEnum, _
        ByVal stateWicId As String) As InventoryIssuedListItems

        Dim inventoryIssuedListItems As InventoryIssuedListItems

        If Me.IsOnLine() Then
            Try

                Dim oTranslator As New Translator()
                inventoryIssuedListItems = New InventoryIssuedListItems()
                Dim inventoryIssuedListItemsXML As String

                ' The dates, product type text, issuance mode and stateWicId are forwarded as
                ' given; no range or order check on startDate and endDate is made here.
                inventoryIssuedListItemsXML = ServiceInstance.InventoryServices().GetIssuanceHistory(startDate, endDate, _
                    productTypes, mode, stateWicId)
                ' No empty-reply check here, so the reply is always handed to fromXML.
                oTranslator.fromXML(inventoryIssuedListItemsXML, inventoryIssuedListItems)
                oTranslator = Nothing

            Catch Ex As Exception
                Throw (Ex)
            End Try
        Else
            Try
                Dim inventoryManager As New InventoryManager
                inventoryIssuedListItems = inventoryManager.GetIssuanceHistory(startDate, endDate, _
                    productTypes, mode, stateWicId)
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try
        End If
        Return inventoryIssuedListItems

    End Function
    ''' <summary>
    ''' Saves the InventoryLocationMachine object to the data store.
    ''' </summary>
    ''' <param name="InventoryLocationMachine">The InventoryLocationMachine to save.</param>
    ''' <returns>InventoryLocationMachine if saved</returns>
    Public Function SaveInventoryLocationMachine(ByVal InventoryLocationMachine As InventoryLocationMachine) As InventoryLocationMachine

        ' Online, the value returned is this new object, built from the service's reply, and not
        ' the InventoryLocationMachine passed in; callers should use the returned instance.
        Dim inventoryLocationMachineResult As New InventoryLocationMachine

        If Me.IsOnLine() Then
            Try
                Dim inventoryLocationMachineXML As String = String.Empty
                Dim inventoryLocationMachineResultXML As String
                Dim oTranslator As New Translator()

                ' toXML writes the argument into inventoryLocationMachineXML, which is the string
                ' sent to the service on the next line.
                oTranslator.toXML(InventoryLocationMachine, inventoryLocationMachineXML)
                inventoryLocationMachineResultXML = ServiceInstance.InventoryServices().SaveInventoryLocationMachine(inventoryLocationMachineXML)
                oTranslator.fromXML(inventoryLocationMachineResultXML, inventoryLocationMachineResult)
                oTranslator = Nothing

            Catch Ex As Exception
                Throw (Ex)
            End Try

        Else
            Try
                Dim inventoryManager As New InventoryManager
                ' Offline the argument object goes to the manager directly, with no XML round
                ' trip.
                inventoryLocationMachineResult = inventoryManager.SaveInventoryLocationMachine(InventoryLocationMachine)
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try
        End If
        Return inventoryLocationMachineResult

    End Function
    ''' <summary>
    ''' Saves the InventoryIssuedEsign object to the data store.
    ''' </summary>
    ''' <param name="inventoryIssuedEsign">The InventoryIssuedEsign to save.</param>
    ''' <returns>InventoryIssuedEsign if saved</returns>
    Public Function SaveSignature(ByVal inventoryIssuedEsign As WIC.Inventory.InventoryIssuedEsign) As WIC.Inventory.InventoryIssuedEsign
        ' As with SaveInventoryLocationMachine, the online result is a separate object filled from
        ' the service reply.
        Dim inventoryIssuedEsignResult As New WIC.Inventory.InventoryIssuedEsign

        If Me.IsOnLine() Then
            Try
                Dim inventoryIssuedEsignXML As String = String.Empty
                Dim inventoryIssuedEsignResultXML As String
                Dim oTranslator As New Translator()

                ' The e-signature is serialized before the call because the service method takes
                ' and returns XML strings.
                oTranslator.toXML(inventoryIssuedEsign, inventoryIssuedEsignXML)
                ' The reply is translated without an empty check, unlike SaveIssuances below.
                inventoryIssuedEsignResultXML = ServiceInstance.InventoryServices().SaveSignature(inventoryIssuedEsignXML)
                oTranslator.fromXML(inventoryIssuedEsignResultXML, inventoryIssuedEsignResult)
                oTranslator = Nothing


            Catch Ex As Exception
                Throw (Ex)
            End Try

        Else
            Try
                Dim inventoryManager As New InventoryManager
                inventoryIssuedEsignResult = inventoryManager.SaveSignature(inventoryIssuedEsign)
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try
        End If
        Return inventoryIssuedEsignResult

    End Function
    ''' <summary>
    ''' Saves the collection of InventoryIssuedListItems to the data store.
    ''' </summary>
    Public Function SaveIssuances(ByVal issuedItems As InventoryIssuedListItems, ByVal eSignId As String, _
    ByVal mode As IssuanceTypeEnum, ByVal stateWicId As String, ByVal bfCounselorId As Integer, _
     ByVal nonWicWomanId As Integer, ByVal name As String, ByVal locationID As String) As InventoryIssuedListItems

        ' This empty collection is returned unless an online reply fills it (offline, the manager's
        ' result replaces it). An empty online reply therefore gives an empty result, not Nothing.
        Dim issuedItemsResults As New InventoryIssuedListItems
        If Me.IsOnLine() Then
            Try
                Dim issuedItemsXML As String = String.Empty
                Dim issuedItemsResultsXML As String = String.Empty
                Dim oTranslator As New Translator()

                ' The whole collection is serialized once and sent in a single call together with
                ' the scalar issuance details.
                oTranslator.toXML(issuedItems, issuedItemsXML)
                issuedItemsResultsXML = ServiceInstance.InventoryServices().SaveIssuances(issuedItemsXML, eSignId, _
                    mode, stateWicId, bfCounselorId, nonWicWomanId, name, locationID)
                ' non-void issuances returned
                If issuedItemsResultsXML <> String.Empty Then
                    oTranslator.fromXML(issuedItemsResultsXML, issuedItemsResults)
                End If
                ' Dropping the reference is all this does; the translator is not reused by later
                ' calls.
                oTranslator = Nothing


            Catch Ex As Exception
                Throw (Ex)
            End Try


        Else
            Try
                Dim inventoryManager As New InventoryManager
                ' The items the manager could not issue come back, as they do online.
                issuedItemsResults = inventoryManager.SaveIssuances(issuedItems, eSignId, mode, stateWicId, bfCounselorId, nonWicWomanId, name, locationID)
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try

        End If
        Return issuedItemsResults

    End Function
    ''' <summary>
    ''' Changes the status of the inventory item to inactive,
    ''' adds an InventoryTransaction for the return, and
    ''' marks the ActualReceivedAmount to be decremented from the counts.
    ''' </summary>
    ''' <param name="inventoryIssuedListItem">The item to return.</param>
    ''' <param name="isReturnedToManufacturer">Indicates if the return is to the manufacturer.</param>
    Public Sub ReturnItem(ByVal inventoryIssuedListItem As WIC.Inventory.InventoryIssuedListItem, ByVal isReturnedToManufacturer As Boolean)

        ' This routine returns nothing to the caller; success is signalled only by the absence of
        ' an exception from either path.
        If Me.IsOnLine() Then

            Try
                Dim inventoryIssuedListItemXML As String = String.Empty
                Dim resultXML As String
                Dim oTranslator As New Translator()

                ' Only the item is serialized; isReturnedToManufacturer is passed to the service
                ' as a separate Boolean.
                oTranslator.toXML(inventoryIssuedListItem, inventoryIssuedListItemXML)
                resultXML = ServiceInstance.InventoryServices.ReturnItem(inventoryIssuedListItemXML, isReturnedToManufacturer)
                oTranslator = Nothing

            Catch ex As Exception
                Throw ex
            End Try

        Else
            Try
                Dim inventoryManager As New InventoryManager
                ' Offline the same item object and flag go straight to
                ' InventoryManager.ReturnItem.
                inventoryManager.ReturnItem(inventoryIssuedListItem, isReturnedToManufacturer)
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try
        End If


    End Sub

    ''' <summary>
    ''' returns counts and min and max series number
    ''' </summary>
    ''' <param name="subClassType">Subclass type</param>
    ''' <param name="productIds">ProductIds </param>
    ''' <returns>InventoryInfo Object</returns>
    Public Function GetBFInventoryInfo(ByVal subClassType() As String, ByVal productIds() As String) As InventoryInfo

        ' Created before the branch so fromXML has a target; offline it is replaced by the
        ' manager's InventoryInfo.
        Dim inventoryInfo As New InventoryInfo()

        If Me.IsOnLine() Then

            Try
                Dim oTranslator As New Translator()
                ' Both arrays are passed to the service as they are, with no length or null check
                ' here.
                Dim productsXMLString As String = ServiceInstance.InventoryServices().GetBFInventoryInfo(subClassType, productIds)
                oTranslator.fromXML(productsXMLString, inventoryInfo)
                oTranslator = Nothing

            Catch ex As Exception
                Throw ex
            End Try

        Else
            Try
                Dim inventoryManager As New InventoryManager
                inventoryInfo = inventoryManager.GetBFInventoryInfo(subClassType, productIds)
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try
        End If
        Return inventoryInfo

    End Function

    ''' <summary>
    ''' Returns report items for the given clinics, products and date range by the same two-path
    ''' pattern; the report list is pre-created for the online path and replaced offline.
    ''' </summary>
    Public Function GetBFInventoryConsignedReportListItems(ByVal clinicArray() As String, ByVal productArray() As String, ByVal fromDate As Date, ByVal toDate As Date) As BFInventoryConsignedReportListItems
        Dim bfInventoryConsignedReportListItems As New BFInventoryConsignedReportListItems()

        If Me.IsOnLine() Then

            Try
                Dim oTranslator As New Translator()
                ' The reply is passed to fromXML without an empty check, as in GetProducts and
                ' GetBFInventoryInfo.
                Dim productsXMLString As String = ServiceInstance.InventoryServices().GetBFInventoryConsignedReportListItems(clinicArray, productArray, fromDate, toDate)
                oTranslator.fromXML(productsXMLString, bfInventoryConsignedReportListItems)
                oTranslator = Nothing

            Catch ex As Exception
                Throw ex
            End Try

        Else
            Try
                Dim inventoryManager As New InventoryManager
                ' Offline the arrays and dates go unchanged to InventoryManager, whose result is
                ' returned as is.
                bfInventoryConsignedReportListItems = inventoryManager.GetBFInventoryConsignedReportListItems(clinicArray, productArray, fromDate, toDate)
                inventoryManager = Nothing

            Catch ex As Exception

                Throw ex
            End Try
        End If
        Return bfInventoryConsignedReportListItems

    End Function
#End Region


End Class
