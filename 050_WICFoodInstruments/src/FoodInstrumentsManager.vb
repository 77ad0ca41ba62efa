' Loads, searches and reports on food instrument data through the inherited DBHelper, returning
' typed list collections or datasets. Most searches build a Filters set from the arguments and
' pass it to DBHelper.Search with a mapping that fills the result collection. The two report
' methods instead read SQL text from a view, substitute a placeholder, run it and turn the rows
' into objects. Every public method ends with the same Finally block, so the connection is closed
' after each call unless a transaction is open. Errors are rethrown to the caller.
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports WIC.Common
Imports WIC.FoodInstruments.Mapping

Partial Public Class FoodInstrumentsManager
    Inherits WIC.Common.BusinessManagerBase

    Private Const DELETED As Integer = -1 'This is what I'm using to indicate deleted VoucherPackage rows

    Public dtClinics As dsFoodInstruments.ClinicsDataTable

    ''' <summary>
    ''' Required override from BusinessManagerBase; it does no checking here.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
    ''' <summary>
    ''' Gathers the three lookup lists into one FoodItemMasters object. Categories and milk
    ''' substitutions come from this instance, and distribution items come from a second
    ''' FoodInstrumentsManager.
    ''' </summary>
    Public Function GetFoodItemMasters() As FoodItemMasters
        Dim oFoodItemMasters As New FoodItemMasters
        Dim oInstrumentsManager As New FoodInstrumentsManager
        Try
            With oFoodItemMasters
                .BaseFoodCategories = GetAllActiveBaseFoodCategories()
                .MilkSubstitutionTypes = GetAllMilkSubstitutionTypes()
                .FooddistributionItems = oInstrumentsManager.GetFoodDistributionItems
            End With
        Catch ex As Exception
            Throw ex ' make sure the error propogates back up
        Finally
            oInstrumentsManager = Nothing
            ' The connection is closed only when no transaction is running, so a caller's open
            ' transaction keeps the connection it needs; outside a transaction each call leaves it
            ' closed.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return oFoodItemMasters
    End Function

    ''' <summary>
    ''' Builds one FoodItemInfo for a single food item id from three lookups on a separate manager
    ''' instance: the item, its formula and its purchase sizes.
    ''' </summary>
    Public Function GetFoodItemInfo(ByVal foodItemId As Integer) As FoodItemInfo
        Dim oFoodItemInfo As New FoodItemInfo
        Dim oInstrumentsManager As New FoodInstrumentsManager
        Try

            With oFoodItemInfo
                .FoodItem = oInstrumentsManager.GetFoodItem(foodItemId)
                .FoodItemFormula = oInstrumentsManager.GetFoodItemFormula(foodItemId)
                .ItemPurchaseSizes = oInstrumentsManager.GetItemPurchaseSizes(foodItemId)

            End With

            Return oFoodItemInfo

        Catch ex As Exception
            Throw ex ' make sure the error propogates back up
        Finally
            oInstrumentsManager = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' The searchBy value picks the single column that searchValue is matched on. Only the VendorId
    ''' case also applies the participation date and paid date filters, and any other enum value,
    ''' PAN included, raises an exception.
    ''' </summary>
    Public Function GetFoodInstrumentDisposition(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal paidDateWindowInDays As Integer) As FIDispositionListItems
        Dim oFilters As New Filters
        Dim oFIDispositionListItems As New FIDispositionListItems

        Try

            Select Case searchBy
                Case FIDispositionSearchByTypeEnum.CheckNumber
                    oFilters.Add(New Filter("CheckNumber", OperatorType.Equal, searchValue))

                Case FIDispositionSearchByTypeEnum.StateWicId
                    oFilters.Add(New Filter("StateWicId", OperatorType.Equal, searchValue))

                Case FIDispositionSearchByTypeEnum.HouseholdId
                    oFilters.Add(New Filter("HouseholdId", OperatorType.Equal, searchValue))

                Case FIDispositionSearchByTypeEnum.VendorId
                    If Not String.IsNullOrEmpty(searchValue) Then
                        'Test to see if it's a partial vendor ID. If it is, use a "like" filter condition
                        If (searchValue.ToUpper = "P") Then
                            oFilters.Add(New Filter("VendorId", OperatorType.Like, searchValue & "%"))
                        Else
                            ' The vendor id is expanded into a list of ids through the cached
                            ' business rules. The ids are joined with Or into one group, and that
                            ' group is added with And. A Nothing or empty list adds no vendor
                            ' condition at all.
                            Dim vendorIdList As List(Of String) = WIC.LocalCache.BusinessRules.GetVendorIDFilterList(searchValue)
                            If vendorIdList IsNot Nothing AndAlso vendorIdList.Count > 0 Then
                                Dim orVendorIDFilters As New Filters()
                                For Each vendorID As String In vendorIdList
                                    orVendorIDFilters.Add(New Filter("VendorId", OperatorType.Equal, vendorID), ComparerType.Or)
                                Next
                                oFilters.Add(orVendorIDFilters, ComparerType.And)
                            End If
                        End If
                    End If
                    ' A blank participation date adds no filter; any other text must match the
                    ' column exactly.
                    If (participationDate.Trim() <> String.Empty) Then
                        oFilters.Add(New Filter("ParticipationDate", OperatorType.Equal, participationDate))
                    End If

                    ' A window of 1 means an exact paid date match. Any other window gives an
                    ' inclusive range from paidDate to paidDate plus the window, so a window of 7
                    ' covers 8 calendar days and a window of 0 covers paidDate alone. A default
                    ' (Nothing) Date skips the paid date filter entirely.
                    If paidDateWindowInDays = 1 Then
                        If paidDate <> Nothing Then
                            oFilters.Add(New Filter("PaidDate", OperatorType.Equal, paidDate))
                        End If
                    Else
                        If paidDate <> Nothing Then
                            oFilters.Add(New Filter("PaidDate", OperatorType.GreaterThanOrEqual, paidDate))
                            oFilters.Add(New Filter("PaidDate", OperatorType.LessThanOrEqual, paidDate.AddDays(paidDateWindowInDays)))
                        End If
                    End If


                Case Else
                    Throw New Exception("No Valid Search Criteria Specified.")
            End Select

            ' Runs the combined filters through the disposition mapping, which fills
            ' oFIDispositionListItems in place.
            DBHelper.Search(FIDispositionListItemMapping.GetMappings, oFIDispositionListItems, oFilters)

            Return oFIDispositionListItems

        Catch ex As Exception
            Throw ex ' make sure the error propogates back up
        Finally
            oFilters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' This EBT variant searches by account (PAN), state WIC id or household id. Unlike the non-EBT
    ''' search, it applies the participation date and paid date filters to every search type, and
    ''' the paid date is always matched exactly.
    ''' </summary>
    Public Function GetFoodInstrumentEBTDisposition(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date) As FIDispositionListItems
        Dim oFilters As New Filters
        Dim oFIDispositionListItems As New FIDispositionListItems

        Try

            Select Case searchBy
                Case FIDispositionSearchByTypeEnum.PAN
                    oFilters.Add(New Filter("EBTAccount", OperatorType.Equal, searchValue))

                Case FIDispositionSearchByTypeEnum.StateWicId
                    oFilters.Add(New Filter("StateWicId", OperatorType.Equal, searchValue))

                Case FIDispositionSearchByTypeEnum.HouseholdId
                    oFilters.Add(New Filter("HouseholdId", OperatorType.Equal, searchValue))

                Case Else
                    Throw New Exception("No Valid Search Criteria Specified.")
            End Select

            If (participationDate.Trim() <> String.Empty) Then
                oFilters.Add(New Filter("ParticipationDate", OperatorType.Equal, participationDate))
            End If

            ' A Date left at its default value (Nothing) is treated as not supplied.
            If paidDate <> Nothing Then
                oFilters.Add(New Filter("PaidDate", OperatorType.Equal, paidDate))
            End If

            ' Uses the EBT mapping, but fills the same FIDispositionListItems type as the non-EBT
            ' search.
            DBHelper.Search(FIDispositionEBTListItemMapping.GetMappings, oFIDispositionListItems, oFilters)

            Return oFIDispositionListItems

        Catch ex As Exception
            Throw ex ' make sure the error propogates back up
        Finally
            oFilters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' The check number is matched against the SerialNumber column of the rejection mapping; no
    ''' match gives an empty collection.
    ''' </summary>
    Public Function GetFoodInstrumentRejectionInfo(ByVal checkNumber As String) As FIRejectionItems
        Dim oFIRejectionItems As New FIRejectionItems
        Dim oFilters As New Filters
        Try

            oFilters.Add(New Filter("SerialNumber", OperatorType.Equal, checkNumber))

            DBHelper.Search(FIRejectionItemMapping.GetMappings, oFIRejectionItems, oFilters)

            Return oFIRejectionItems

        Catch ex As Exception
            Throw ex ' make sure the error propogates back up
        Finally
            oFilters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Function

    ''' <summary>
    ''' Here the check number is matched against a column named SerialNo, which differs from the
    ''' name used in the rejection search.
    ''' </summary>
    Public Function GetFoodItemDetailListItems(ByVal checkNumber As String) As FIDetailListItems
        Dim oFIDetailCollection As New FIDetailListItems
        Dim oFilters As New Filters

        Try
            oFilters.Add(New Filter("SerialNo", OperatorType.Equal, checkNumber))

            DBHelper.Search(FIDetailListItemMapping.GetMappings, oFIDetailCollection, oFilters)

            Return oFIDetailCollection
        Catch ex As Exception
            Throw ex ' make sure the error propogates back up
        Finally
            oFilters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' DBHelper.Save persists the collection, and the same object is then handed back so the caller
    ''' sees any changes made during the save.
    ''' </summary>
    Public Function SaveItemPurchaseSizes(ByVal itemPurchaseSizes As ItemPurchaseSizes) As ItemPurchaseSizes

        Try
            DBHelper.Save(itemPurchaseSizes)
            Return itemPurchaseSizes
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    'TFS 1187
    Public Function GetVoidedFoodInstruments(SelectedMonth As Integer, SelectedYear As Integer, ReportBy As StateOfficeReportEnum, AgencyId As String) As VoidedFIListItems
        ' Lists instruments voided in one calendar month. A Clinic report is limited to one
        ' agency, while any other ReportBy value covers all agencies and relabels every row as
        ' belonging to the state.
        Dim oVoidedInstruments As New VoidedFIListItems
        Dim voidedItem As VoidedFIListItem = New VoidedFIListItem()
        Dim oFilters As New Filters
        Try
            Dim startDate As DateTime
            Dim endDate As DateTime
            ' DateSerial with day 0 of the following month gives the last day of the selected
            ' month, and month 12 rolls over into the next year. The range therefore always spans
            ' the whole month.
            startDate = DateSerial(SelectedYear, SelectedMonth, 1)
            endDate = DateSerial(SelectedYear, SelectedMonth + 1, 0)
            If ReportBy = StateOfficeReportEnum.Clinic Then

                oFilters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyId))
                oFilters.Add(New Filter("VoIdedDate", OperatorType.GreaterThanOrEqual, startDate))
                oFilters.Add(New Filter("VoIdedDate", OperatorType.LessThanOrEqual, endDate))
                DBHelper.Search(VoidedFIListItemMapping.GetMappings, oVoidedInstruments, oFilters)

            Else
                oFilters.Add(New Filter("VoIdedDate", OperatorType.GreaterThanOrEqual, startDate))
                oFilters.Add(New Filter("VoIdedDate", OperatorType.LessThanOrEqual, endDate))
                DBHelper.Search(VoidedFIListItemMapping.GetMappings, oVoidedInstruments, oFilters)
                ' The result collection is cast to ArrayList so it can be enumerated. The cast
                ' throws if VoidedFIListItems does not derive from ArrayList.
                For Each voidedItem In CType(oVoidedInstruments, System.Collections.ArrayList)
                    ' State-wide rows carry no agency id and show "State" as the agency name.
                    voidedItem.AgencyId = String.Empty
                    voidedItem.AgencyName = "State"
                Next
            End If
            Return oVoidedInstruments
        Catch ex As Exception
            Throw ex ' make sure the error propogates back up
        Finally
            oFilters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Function
    ''' <summary>
    ''' Lists items paid within the selected calendar month that the mapping reports as paid without
    ''' issuance.
    ''' </summary>
    Public Function GetListOfPaidItemsWithoutIssuance(SelectedMonth As Integer, SelectedYear As Integer) As PaidWithoutIssuanceListItems
        Dim oPaidItems As New PaidWithoutIssuanceListItems
        Dim oFilters As New Filters
        Try
            Dim startDate As DateTime
            Dim endDate As DateTime
            startDate = DateSerial(SelectedYear, SelectedMonth, 1)
            endDate = DateSerial(SelectedYear, SelectedMonth + 1, 0)
            ' Both bounds here are inclusive, like the bounds used for voided instruments.
            oFilters.Add(New Filter("PaidDate", OperatorType.GreaterThanOrEqual, startDate))
            oFilters.Add(New Filter("PaidDate", OperatorType.LessThanOrEqual, endDate))

            DBHelper.Search(PaidWithoutIssuanceListItemMapping.GetMappings, oPaidItems, oFilters)
            Return oPaidItems
        Catch ex As Exception
            Throw ex ' make sure the error propogates back up
        Finally
            oFilters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Gets the same kind of month-based data as the method above, but from a stored procedure,
    ''' returned as a typed dataset rather than mapped objects.
    ''' </summary>
    Public Function GetListOfPaidItemsWithoutIssuanceMN(SelectedMonth As Integer, SelectedYear As Integer) As dsPaidWithoutIssuance
        Dim adapAllFIPaidWithoutIssuance As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter
        Dim dataSet As New dsPaidWithoutIssuance
        Try
            ' The DBHelper connection must be a SqlConnection here, or the CType conversion
            ' throws.
            Dim command As SqlCommand = New SqlCommand("uspGetPaidWithoutIssuanceData", CType(DBHelper.DatabaseConnection, SqlConnection))
            command.Parameters.Add("@FromDate", SqlDbType.Date).Value = DateSerial(SelectedYear, SelectedMonth, 1)
            ' Day 0 of the next month is the last day of SelectedMonth, so the procedure receives
            ' the first and last dates of that month.
            command.Parameters.Add("@ToDate", SqlDbType.Date).Value = DateSerial(SelectedYear, SelectedMonth + 1, 0)
            command.CommandType = CommandType.StoredProcedure
            With adapAllFIPaidWithoutIssuance
                ' If the connection is closed, Fill opens it for the query and closes it again
                ' afterwards.
                .SelectCommand = command
                ' The procedure's result fills the dataset's one table, dsPaidWithoutIssuance.
                .Fill(dataSet.dsPaidWithoutIssuance)
            End With
            Return dataSet

        Catch ex As Exception
            Throw ex ' make sure the error propogates back up
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Builds the FI type reference report. SQL text is read from one of two views, depending on
    ''' whether the report is ordered by type or by quantity. The rows are then grouped into one
    ''' report item per food instrument type.
    ''' </summary>
    Public Function GetFITypeReferenceByType(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal IsOrderByType As Boolean) As FITypeReferenceReportListItems

        Dim sSQL As String = ""
        Dim ParticipatationDate As String = ""
        Dim oFITypeReferenceReportListItems As New FITypeReferenceReportListItems

        Try

            ' Builds a yyyyMM key, so month 3 becomes "03" appended to the year digits.
            ParticipatationDate = SelectedYear.ToString() + SelectedMonth.ToString().PadLeft(2, "0")

            If IsOrderByType Then
                sSQL = DBHelper.ExecuteScalar("select sqltext from V_FI_TYPE_REFERENCE_BY_TYPE")
            Else
                sSQL = DBHelper.ExecuteScalar("select sqltext from V_FI_TYPE_REFERENCE_BY_QUANTITY")
            End If

            ' The stored SQL is expected to contain the {ParticipationDate} placeholder, which is
            ' replaced as plain text before execution.
            sSQL = sSQL.Replace("{ParticipationDate}", ParticipatationDate)

            Dim ds As DataSet = DBHelper.ExecuteDataSet(sSQL)
            Dim dt As DataTable = ds.Tables(0)

            Dim sFoodInstrumentType As String = String.Empty


            Dim isFirstTime As Boolean = True
            Dim oFITypeReferenceReportListItem As New FITypeReferenceReportListItem
            ' The first row of each type fills the 01 fields, so additional rows start numbering
            ' at 02.
            Dim iDistributionItemLastNumber As Integer = 2
            Dim iRowsFinished As Integer = 0

            For Each row As DataRow In dt.Rows
                iRowsFinished = iRowsFinished + 1
                ' Rows must arrive grouped by FoodInstrumentType. A type that differs from the
                ' previous non-empty one closes the current item and resets numbering. For rows
                ' typed A, A, B: the first A fills Item01, the second A fills Item02, and B stores
                ' the A item and starts a new one. A row with a null type continues the current
                ' group.
                If row("FoodInstrumentType") IsNot DBNull.Value AndAlso (sFoodInstrumentType <> row("FoodInstrumentType") And sFoodInstrumentType <> String.Empty) Then
                    If oFITypeReferenceReportListItem IsNot Nothing Then
                        oFITypeReferenceReportListItems.Add(oFITypeReferenceReportListItem)
                    End If
                    isFirstTime = True
                    iDistributionItemLastNumber = 2
                End If

                ' The first row of a group creates the item and sets its type, count and the 01
                ' distribution item and quantity.
                If isFirstTime Then
                    oFITypeReferenceReportListItem = New FITypeReferenceReportListItem
                    If row("FoodInstrumentType") IsNot DBNull.Value Then
                        oFITypeReferenceReportListItem.FoodInstrumentType = row("FoodInstrumentType")
                    End If

                    If row("FoodInstrumentCount") IsNot DBNull.Value Then
                        oFITypeReferenceReportListItem.FoodInstrumentCount = row("FoodInstrumentCount")
                    End If

                    If row("DistributionItemId") IsNot DBNull.Value Then
                        oFITypeReferenceReportListItem.DistributionItem01 = row("DistributionItemId")
                    End If
                    If row("Quantity") IsNot DBNull.Value Then
                        oFITypeReferenceReportListItem.DistributionQuantity01 = row("Quantity")
                    End If

                    isFirstTime = False
                    If row("FoodInstrumentType") IsNot DBNull.Value Then
                        sFoodInstrumentType = row("FoodInstrumentType")
                    End If
                Else

                    ' Later rows in the group are written by field name, e.g. the third row of a
                    ' type sets DistributionItem03 and DistributionQuantity03 through SetValue.
                    Dim sField As String = "DistributionItem" & iDistributionItemLastNumber.ToString().PadLeft(2, "0")
                    Dim sFieldQuantity As String = "DistributionQuantity" & iDistributionItemLastNumber.ToString().PadLeft(2, "0")

                    If row("DistributionItemId") IsNot DBNull.Value Then
                        oFITypeReferenceReportListItem.SetValue(sField, CStr(row("DistributionItemId")))
                    End If
                    If row("Quantity") IsNot DBNull.Value Then
                        oFITypeReferenceReportListItem.SetValue(sFieldQuantity, CInt(row("Quantity")))
                    End If

                    iDistributionItemLastNumber = iDistributionItemLastNumber + 1

                End If
                ' The last row closes the final group, because no later type change will trigger
                ' its Add. An empty table returns an empty list.
                If (iRowsFinished = dt.Rows.Count) Then
                    oFITypeReferenceReportListItems.Add(oFITypeReferenceReportListItem)
                End If

            Next

            Return oFITypeReferenceReportListItems

        Catch ex As Exception
            Throw ex ' make sure the error propogates back up
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Looks up an instrument's type and price through SQL text read from a view, with the id
    ''' substituted in, and returns them through the ByRef arguments.
    ''' </summary>
    Public Function GetFIType(ByVal FoodInstrumentID As Integer, ByRef FIType As String, ByRef ObligationAmount As Decimal) As Boolean

        Try

            Dim sSQL As String = DBHelper.ExecuteScalar("select sqltext from V_GET_FITYPE")
            sSQL = sSQL.Replace("{FoodInstrumentID}", FoodInstrumentID)

            Dim ds As DataSet = DBHelper.ExecuteDataSet(sSQL)
            Dim dt As DataTable = ds.Tables(0)

            ' With several rows the last row's values win. With no rows the ByRef arguments keep
            ' whatever the caller passed in.
            For Each row As DataRow In dt.Rows
                FIType = row("FoodInstrumentType")
                ObligationAmount = row("Price")

            Next

            ' Returns False only when the type is empty and the amount is zero. In VB a Nothing
            ' string compares equal to "", so an unmatched id with default arguments returns
            ' False.
            If FIType = "" And Convert.ToDouble(ObligationAmount) = 0 Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Function

End Class
