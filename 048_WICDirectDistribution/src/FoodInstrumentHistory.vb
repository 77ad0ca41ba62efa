' Wraps a caller-supplied dsFoodInstrumentHistory dataset and turns its FoodInstrumentItemsHistory
' table into data for a history screen: a filtered or sorted item view, a list of purchase months,
' a list of benefit numbers for a date range, and a grid style. The month and benefit-number
' methods fetch their rows through FoodInstrumentHistoryItems, so they change the sort, and for
' benefit numbers also the filter, on the table's shared DefaultView. GetLocationName resolves a
' display name from an inventory location id, falling back to a service site reached through
' cached location data.
Imports WIC.Common.Utilities
Imports WIC.Common.BaseTypes
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Common
Imports DRALENIA.BPDS.DataAccess


Public Class FoodInstrumentHistory
    Inherits WIC.Common.BusinessManagerBase

    Private ds As dsFoodInstrumentHistory
    ''' <summary>
    ''' Reused by GetLocationName for every search instead of being created on each call.
    ''' </summary>
    Private mInventoryLocations As New WIC.Inventory.InventoryLocations

    Public Property [DataSet]() As dsFoodInstrumentHistory
        Get
            Return ds
        End Get
        Set(ByVal Value As dsFoodInstrumentHistory)
            ds = Value
        End Set
    End Property

    ' 
    ' New
    '
    Public Sub New(ByVal FoodInstrumentHistoryDataSet As dsFoodInstrumentHistory)
        ds = FoodInstrumentHistoryDataSet
    End Sub


    ' 
    ' Get FoodInstruments dataview 
    '
    Public Function FoodInstrumentHistoryItems(Optional ByVal Filter As String = "", Optional ByVal Sort As String = "") As DataView
        Dim views As DataView

        ' The view handed back is the table's own DefaultView, so RowFilter and Sort set by one
        ' caller remain until the next call changes them.
        views = ds.FoodInstrumentItemsHistory.DefaultView

        ' filter if specified
        If Filter.Length > 0 Then
            views.RowFilter = Filter
        End If

        ' sort if specified
        If Sort.Length > 0 Then
            views.Sort = Sort
        End If

        Return views

    End Function

    '
    'get unique list of food instrument purchase months in history order
    '
    Public Function FoodInstrumentItemsHistoryPurchaseMonths() As DataView
        Dim j As Integer
        Dim purchaseMonthString As String = String.Empty
        Dim mSearchResults As New DataSet
        Dim mSearchResultView As New DataView
        Dim mSearchResultrow As DataRow
        Dim mMonthRow As DataRow

        ' Month rows go into a standalone DataSet rather than the history dataset, so building the
        ' list never touches the bound history table.
        mSearchResults.Tables.Add("Months")
        mSearchResults.Tables("Months").Columns.Add("MonthName")
        mSearchResults.Tables("Months").Columns.Add("MonthValue") ' double hidden col to hold month value

        ' Sorting newest first lets the loop below drop duplicates by comparing each month only
        ' with the previous one; the empty filter leaves any earlier RowFilter on the shared view
        ' in effect.
        mSearchResultView = FoodInstrumentHistoryItems("", "PurchaseDate DESC")


        'if there are items add curent month
        If mSearchResultView.Count > 0 Then

            ' Row 0 is the newest purchase, so the current month is inserted ahead of all others
            ' only when that purchase falls in another month; when it does fall in the current
            ' month, the loop adds that month as the first entry instead.
            Dim mPurchaseDt As Date = CDate(mSearchResultView(0)("PurchaseDate"))
            'add current month if it is not in purchases
            Dim curMonthStartValue As DateTime = GetMonthStartDate(Now)
            Dim curMonthName As String = curMonthStartValue.ToString("MMMM yyyy")

            If Not (curMonthStartValue = GetMonthStartDate(mPurchaseDt)) Then
                mMonthRow = mSearchResults.Tables("Months").NewRow
                mMonthRow("MonthName") = curMonthName
                ' MonthValue holds the month's start as a date for lookups, while MonthName is the
                ' "MMMM yyyy" text shown to the user.
                mMonthRow("MonthValue") = CDate(GetMonthStartDate(curMonthStartValue))
                mSearchResults.Tables("Months").Rows.Add(mMonthRow)
                mSearchResults.AcceptChanges()
            End If

        End If

        ' Example: purchases sorted as two in one month followed by one in an earlier month add
        ' two rows, because the second purchase's month text equals purchaseMonthString and is
        ' skipped.
        For j = 0 To mSearchResultView.Count - 1
            Dim curPurchaseDate As Date = CDate(mSearchResultView(j)("PurchaseDate"))
            Dim curPurchaseMonth As String = curPurchaseDate.ToString("MMMM yyyy")


            ' check if month already in the list
            If Not (curPurchaseMonth = purchaseMonthString) Then

                ' Note, Grid will not work unless row added via object!
                mMonthRow = mSearchResults.Tables("Months").NewRow
                purchaseMonthString = curPurchaseMonth
                mMonthRow("MonthName") = curPurchaseMonth
                mMonthRow("MonthValue") = CDate(GetMonthStartDate(curPurchaseDate))
                mSearchResults.Tables("Months").Rows.Add(mMonthRow)
                mSearchResults.AcceptChanges()

            End If

        Next


        ' With no history rows this is a view over an empty Months table, without the current
        ' month.
        Return mSearchResults.Tables("Months").DefaultView

    End Function

    'get a sorted arraylist of each benefit number in list
    Public Function FoodInstrumentItemsHistoryBenefitNumbers(ByVal startdate As Date, ByVal Enddate As Date) As ArrayList
        Dim mSearchResults As New DataSet
        Dim mSearchResultView As New DataView
        Dim mSearchResultRow As DataRow
        Dim curCardNo As String
        Dim mFilter As String
        Dim j As Integer
        Dim mNumList As ArrayList

        Dim purchaseBenNumberString As String = String.Empty

        ' The result holds the distinct trimmed SerialNo values for purchases in the date range,
        ' in ascending order after one leading empty entry.
        mNumList = New ArrayList


        ' hack to allow for grid tables of benefit numbers
        mSearchResults.Tables.Add("BenefitNumbers")
        mSearchResults.Tables("BenefitNumbers").Columns.Add("BenefitNumbersName")
        mSearchResults.Tables("BenefitNumbers").Columns.Add("BenefitNumbersValue") ' double hidden col to hold benefit number value


        ' Adding 23:59:59 to Enddate widens the upper bound so purchases made during that last day
        ' fall inside the range.
        mFilter = "PurchaseDate >= #" & startdate.ToShortDateString & "# and PurchaseDate < #" & Enddate.ToShortDateString & " 23:59:59#"
        ' This call replaces the shared view's RowFilter, so a later call to
        ' FoodInstrumentHistoryItems with an empty filter still sees only this range.
        mSearchResultView = FoodInstrumentHistoryItems(mFilter, "SerialNo ASC")

        mSearchResultRow = mSearchResults.Tables("BenefitNumbers").NewRow

        ' The empty entry is added first in every case, so the list has at least one item even
        ' when no purchase matches.
        mNumList.Add("")


        For j = 0 To mSearchResultView.Count - 1
            curCardNo = mSearchResultView(j)("SerialNo").trim()

            ' Duplicates are skipped only when adjacent, which the SerialNo ASC sort arranges.
            If Not (curCardNo = purchaseBenNumberString) Then
                purchaseBenNumberString = curCardNo
                mNumList.Add(curCardNo)

            End If

        Next

        Return mNumList

    End Function

    ' 
    ' Get FoodInstruments table style for grid
    '
    Public Function FoodInstrumentItemsHistoryTableStyle() As DataGridTableStyle

        ' table
        Dim tStyle As DataGridTableStyle

        ' The grid applies this style only to a table named FoodInstrumentItemsHistory; the
        ' quantity columns below are right-aligned.
        tStyle = New DataGridTableStyle
        tStyle.RowHeadersVisible = False
        tStyle.ReadOnly = True
        tStyle.MappingName = "FoodInstrumentItemsHistory"


        ' col 0
        Dim tTextBoxColumn0 As DataGridTextBoxColumn
        tTextBoxColumn0 = New DataGridTextBoxColumn
        tTextBoxColumn0.MappingName = ds.FoodInstrumentItemsHistory.DescriptionColumn.ColumnName
        tTextBoxColumn0.HeaderText = "Description"
        tTextBoxColumn0.Width = 250
        tTextBoxColumn0.NullText = String.Empty
        tStyle.GridColumnStyles.Add(tTextBoxColumn0)

        ' col 1
        Dim tTextBoxColumn1 As DataGridTextBoxColumn
        tTextBoxColumn1 = New DataGridTextBoxColumn
        tTextBoxColumn1.MappingName = ds.FoodInstrumentItemsHistory.PurchaseDateColumn.ColumnName
        tTextBoxColumn1.HeaderText = "Distribution Date"
        tTextBoxColumn1.Width = 80
        tTextBoxColumn1.NullText = String.Empty
        tStyle.GridColumnStyles.Add(tTextBoxColumn1)

        ' col 2
        Dim tTextBoxColumn2 As DataGridTextBoxColumn
        tTextBoxColumn2 = New DataGridTextBoxColumn
        tTextBoxColumn2.MappingName = ds.FoodInstrumentItemsHistory.IssuedQtyColumn.ColumnName
        tTextBoxColumn2.HeaderText = "Issued Quantity"
        tTextBoxColumn2.Width = 75
        tTextBoxColumn2.NullText = String.Empty
        tTextBoxColumn2.Alignment = HorizontalAlignment.Right
        tStyle.GridColumnStyles.Add(tTextBoxColumn2)

        ' col 2.5
        Dim tTextBoxColumn2a As DataGridTextBoxColumn
        tTextBoxColumn2a = New DataGridTextBoxColumn
        tTextBoxColumn2a.MappingName = ds.FoodInstrumentItemsHistory.PrevRedeemedQtyColumn.ColumnName
        ' vbLf splits this header over two lines.
        tTextBoxColumn2a.HeaderText = "Previous " & _
                                vbLf & "Distribution Quantity "
        tTextBoxColumn2a.Width = 80
        tTextBoxColumn2a.NullText = String.Empty
        tTextBoxColumn2a.Alignment = HorizontalAlignment.Right
        tStyle.GridColumnStyles.Add(tTextBoxColumn2a)

        ' col 3
        Dim tTextBoxColumn3 As DataGridTextBoxColumn
        tTextBoxColumn3 = New DataGridTextBoxColumn
        tTextBoxColumn3.MappingName = ds.FoodInstrumentItemsHistory.RedeemedQtyColumn.ColumnName
        tTextBoxColumn3.HeaderText = "Distribution Quantity"
        tTextBoxColumn3.Width = 75
        tTextBoxColumn3.NullText = String.Empty
        tTextBoxColumn3.Alignment = HorizontalAlignment.Right
        tStyle.GridColumnStyles.Add(tTextBoxColumn3)

        ' col 4
        Dim tTextBoxColumn4 As DataGridTextBoxColumn
        tTextBoxColumn4 = New DataGridTextBoxColumn
        tTextBoxColumn4.MappingName = ds.FoodInstrumentItemsHistory.AvailableQtyColumn.ColumnName
        tTextBoxColumn4.HeaderText = "Available Quantity"
        tTextBoxColumn4.Width = 80
        tTextBoxColumn4.NullText = String.Empty
        tTextBoxColumn4.Alignment = HorizontalAlignment.Right
        tStyle.GridColumnStyles.Add(tTextBoxColumn4)

        ' col 5
        Dim tTextBoxColumn5 As DataGridTextBoxColumn
        tTextBoxColumn5 = New DataGridTextBoxColumn
        tTextBoxColumn5.MappingName = ds.FoodInstrumentItemsHistory.SerialNoColumn.ColumnName
        tTextBoxColumn5.HeaderText = "Benefit Number"
        tTextBoxColumn5.Width = 100
        tTextBoxColumn5.NullText = String.Empty


        ' col 6
        Dim tTextBoxColumn6 As New DataGridTextBoxColumn
        tTextBoxColumn5.MappingName = ds.FoodInstrumentItemsHistory.InventoryLocationNameColumn.ColumnName
        tTextBoxColumn5.HeaderText = "Inventory Location"
        tTextBoxColumn5.Width = 150
        tTextBoxColumn5.NullText = String.Empty

        ' col 7
        Dim tTextBoxColumn7 As DataGridTextBoxColumn
        tTextBoxColumn7 = New DataGridTextBoxColumn
        tTextBoxColumn5.MappingName = ds.FoodInstrumentItemsHistory.UserIDColumn.ColumnName
        tTextBoxColumn5.HeaderText = "User ID"
        tTextBoxColumn5.Width = 100
        tTextBoxColumn5.NullText = String.Empty
        tStyle.GridColumnStyles.Add(tTextBoxColumn5)

        Return tStyle

    End Function

#Region " Helper Functions "


    '
    ' get agency, clinic name associated with agencyid, clinicid found in inquery input
    '
    Private Function GetLocationName(ByVal locationId As Integer) As String
        ' Searches inventory locations by id and returns that location's Name when it is not
        ' empty; otherwise it takes the location's LocationId, finds the cached location entry,
        ' then the service site matching its ClinicId and AgencyId, and returns that site's name,
        ' or an empty string when a step finds nothing.
        Dim Filters As DataAccess.Filters = New DataAccess.Filters
        Dim mInventoryLocation As WIC.Inventory.InventoryLocation
        Dim mResults As WIC.Inventory.InventoryLocations


        Dim mLocation As String
        Dim mResults2 As Security.LocationListItems
        Dim LocalData As LocalCache.LocalReferenceData = New LocalCache.LocalReferenceData()
        Dim mlocationid As Integer
        mResults2 = New Security.LocationListItems
        Dim serviceSites As New Utilities.ServiceSites

        ' results of cache
        'Default null string
        Dim locationName As String

        mInventoryLocation = New WIC.Inventory.InventoryLocation
        mResults = New WIC.Inventory.InventoryLocations


        locationName = String.Empty

        ' get from inventory location table
        Try
            'get location id from inventorylocation table
            Filters.Add(New Filter("InventoryLocationId", OperatorType.Equal, locationId), ComparerType.And)
            mResults = mInventoryLocations.Search(Filters)

            If mResults.Count > 0 Then
                mInventoryLocation = mResults(0)
                mlocationid = mInventoryLocation.LocationId
                'This is to accomodate Lab data that may not follow business logic
                If Not mInventoryLocation.Name = "" Then
                    Return mInventoryLocation.Name

                End If


            End If

            'if inventory location table gets no results
            'get name from clinic table
            'get agency and clinic id from securitylocation table comparing with inventoryLoc table location id

            Filters.Clear()

            ' When the inventory search found nothing, mlocationid still holds its default 0, so
            ' this lookup runs with LocationId 0.
            Filters.Add(New Filter("LocationId", OperatorType.Equal, mlocationid), ComparerType.And)
            LocalData.GetData(LocalCache.LocalReferenceData.TableEnum.Location, _
                Security.Mapping.LocationListItemMapping.GetMappings, mResults2, Filters, False)


            ' The service-site step runs only when exactly one cached location matches; zero or
            ' several matches leave the name empty.
            If mResults2.Count = 1 Then


                Filters.Clear()
                Filters.Add(New Filter("ServiceSiteId", OperatorType.Equal, mResults2(0).ClinicId), ComparerType.And)
                ' Both filters are joined with And, so a site must match the clinic and the
                ' agency.
                Filters.Add(New Filter("AgencyId", OperatorType.Equal, mResults2(0).AgencyId), ComparerType.And)

                LocalData.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSite, _
                    Utilities.Mapping.ServiceSiteMapping.GetMappings, serviceSites, Filters, False)


                If serviceSites.Count > 0 Then
                    locationName = serviceSites(0).Name

                End If

            End If

            Return locationName

        Catch ex As Exception
            Throw ex
        Finally

            Filters = Nothing

            mResults2 = Nothing
            serviceSites = Nothing
            LocalData = Nothing

        End Try

    End Function


#End Region


End Class
