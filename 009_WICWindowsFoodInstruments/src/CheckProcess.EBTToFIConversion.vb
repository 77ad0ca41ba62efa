' Converts EBT issuance rows into WIC food instrument issuance objects and can then merge milk
' items into a single gallon-based line per food item. ConvertEBTIssuanceListToFIIssuanceList
' groups the rows by member, then by each distinct FDTU/LDTU pair, and builds one issuance per
' member, one set per pair and one instrument per set. Each EBT row is matched to a distribution
' item by category and subcategory, and then to a purchase size. The mItemPurchaseSizes field is a
' lazily loaded cache of purchase sizes that stays loaded between calls. The list overload of
' AggregateMilkToGallons works on copies of the issuances and runs the single-instrument overload
' on every instrument.
Imports System.Collections.Generic
Imports System.Reflection
Imports DRALENIA.BPDS.DataAccess
Imports WIC.FoodInstruments.Mapping
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Common.Enums
Imports WIC.Common.Declarations
Imports WIC.ServiceAgents
Imports WIC.LocalCache.LocalReferenceData
Imports WIC.Common.Utilities

Partial Public Class CheckProcess

#Region "Variables"

#End Region

#Region "Property Procedures"

#End Region

#Region "Public Procedures"

    ''' <summary>
    ''' Builds a FoodInstrumentIssuanceList with one entry per distinct StateWICID in
    ''' dsEBTIssuance.IssuanceList. Any row whose category or purchase size cannot be matched makes
    ''' the whole call return an empty list, which discards members already converted.
    ''' </summary>
    Public Function ConvertEBTIssuanceListToFIIssuanceList( _
                                     ByVal dsEBTIssuance As dsEBTIssuance) _
                                     As FoodInstrumentIssuanceList

        Try

            ' If IssuanceList has no rows, this empty list is returned without any service calls.
            Dim nfiIssuanceList As New FoodInstrumentIssuanceList


            '1. Put spaghetti code in one long procedure...
            If dsEBTIssuance.IssuanceList.Rows.Count > 0 Then

                'This section applies specifically to EBT-issued food instruments.  Since most of the 
                'data neccessary to fill the required data entities come from different sources, 
                'defaults and business rules values will be given to certain values that WIC normally 
                'takes in.

                Dim t As New DRALENIA.BPDS.DataAccess.Translator
                ' Loaded once per call and searched for every EBT row below.
                Dim foodDistributionItems As New FooddistributionItems

                'Get all fooditem data and put it into the foodDistributionItems business object collection
                Dim strFoodDistributionItems As String = _
                                ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodDistributionItems()
                ' Deserializes the XML returned by the food instrument service into the
                ' foodDistributionItems collection.
                t.fromXML(strFoodDistributionItems, foodDistributionItems)
                strFoodDistributionItems = Nothing
                t = Nothing


                ' ToTable with distinct = True gives exactly one row per StateWICID, so each
                ' member is processed once however many EBT rows it has.
                Dim dtMembers As DataTable = dsEBTIssuance.IssuanceList.DefaultView.ToTable(True, "StateWICID")

                For Each drv As DataRowView In dtMembers.DefaultView

                    'This drv represents each member's EBT data.  Now break the
                    'EBT data out into subsets (sets) according to FDTU and LDTU.
                    Dim nfiIssuance As New FoodInstrumentIssuance
                    Dim nfiIssuanceSets As New FoodInstrumentSets
                    ' Used below to build filter strings, so a StateWICID that contains a single
                    ' quote would change the filter expression.
                    Dim strStateWICID As String = CStr(drv("StateWICID"))
                    Dim theMember As Member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(strStateWICID)
                    ' memberInfo(0) is read repeatedly below, so this lookup must return at least
                    ' one entry for the member.
                    Dim memberInfo As MemberIssuanceList = GetOnsiteMemberInfo(theMember.HouseholdId, strStateWICID)

                    '2. Now that we have the onsite information, let's build the IssuanceInstruments and ItemDetail.
                    Dim dsEBTIssuanceCopy As dsEBTIssuance = CType(dsEBTIssuance.Copy(), dsEBTIssuance)
                    Dim dv2 As DataView
                    ' DefaultView returns the same view object each time for a given table, so dv2
                    ' and dv3 below share one filter on this copy.
                    dv2 = dsEBTIssuanceCopy.IssuanceList.DefaultView

                    dv2.Sort = "LDTU asc"
                    dv2.RowFilter = "StateWICID = '" & strStateWICID & "'"

                    ' One row per distinct FDTU/LDTU pair for this member, sorted by LDTU. Each
                    ' pair becomes one FoodInstrumentSet.
                    Dim tblFDTUS As DataTable = dv2.ToTable(True, "FDTU", "LDTU")

                    If tblFDTUS.Rows.Count > 0 Then
                        For Each drv2 As DataRowView In tblFDTUS.DefaultView

                            Dim thisNfiIssuanceSet As New FoodInstrumentSet
                            Dim theseFoodInstruments As New WIC.FoodInstruments.FoodInstruments
                            Dim dtFDTU As Date = drv2("FDTU")

                            Dim ldtu As Date = drv2("LDTU")
                            Dim dsEBTIssuanceCopy3 As dsEBTIssuance = CType(dsEBTIssuance.Copy(), dsEBTIssuance)
                            ' dv3 is the same view as dv2, so this RowFilter replaces the
                            ' member-only filter while the LDTU sort stays. tblFDTUS has already
                            ' been materialized, so the outer loop is unaffected.
                            Dim dv3 As DataView = dsEBTIssuanceCopy.IssuanceList.DefaultView
                            ' The date is turned into text by implicit conversion, so the filter
                            ' matches only if that text form compares equal to the FDTU column.
                            dv3.RowFilter = "StateWICID = '" & strStateWICID & "' and FDTU = '" & dtFDTU & "'"

                            ' All EBT rows for this member and first-use date become the items of
                            ' one food instrument.
                            Dim dtFiItems As DataTable = dv3.ToTable
                            If dtFiItems.Rows.Count > 0 Then

                                Dim theFoodInstrument As New FoodInstrument
                                Dim theFoodInstrumentItems As New FoodInstrumentItems

                                ' True when the FDTU month is divisible by 2. For example,
                                ' February gives 2 Mod 2 = 0 and so True, while March gives False.
                                ' Only the "L" linkage branch reads it.
                                Dim MonthNumberOdd As Boolean = DateAndTime.Month(dtFDTU) Mod 2 = 0

                                For Each drv3 As DataRowView In dtFiItems.DefaultView
                                    Dim theFoodInstrumentItem As New FoodInstrumentItem
                                    With theFoodInstrumentItem

                                        Dim foodFilters As New Filters

                                        '3.  Find record in fooditem business object that matches MIN...
                                        Dim foodCategoryCd As String = CStr(drv3("Category"))
                                        Dim foodSubcategoryCd As String = CStr(drv3("SubCategory"))

                                        ' The three filters are combined with And: same category,
                                        ' same subcategory, and active.
                                        foodFilters.Add(New Filter("FoodCategoryCd", OperatorType.Equal, foodCategoryCd), ComparerType.And)
                                        foodFilters.Add(New Filter("FoodSubcategoryCd", OperatorType.Equal, foodSubcategoryCd), ComparerType.And)
                                        foodFilters.Add(New Filter("IsActive", OperatorType.Equal, True), ComparerType.And)

                                        Dim foodsFound As FooddistributionItems = foodDistributionItems.Search(foodFilters)
                                        ' When more than one active item matches, the first one
                                        ' found is used.
                                        If foodsFound.Count > 0 Then
                                            'Get FoodID of MIN (should be the first record found as of now) 
                                            .DistributionItemId = foodsFound(0).DistributionItemId
                                        Else
                                            'If no MIN is found in the fooditem business object collection, then this issuance will not
                                            'be returned...just disqualify it.
                                            Return New FoodInstrumentIssuanceList
                                        End If


                                        '5. Now get the FoodItemId from the item purchase sizes.
                                        If mItemPurchaseSizes Is Nothing Then
                                            ' Loaded only on first use. Later rows and later calls
                                            ' reuse the cached collection.
                                            mItemPurchaseSizes = New ItemPurchaseSizes
                                            CurrentLocalReferenceData.GetData(LocalReferenceData.TableEnum.lkpItemPurchaseSize, _
                                                                              Mapping.ItemPurchaseSizeMapping.GetMappings(), _
                                                                              mItemPurchaseSizes, Nothing, False)
                                        End If

                                        Dim sizesFound As New ItemPurchaseSizes

                                        Dim findSize As New Filters
                                        findSize.Add(New Filter("DistributionItemId", OperatorType.Equal, theFoodInstrumentItem.DistributionItemId), ComparerType.And)
                                        ' Finds the purchase sizes for the distribution item just
                                        ' matched. As above, only the first match is used.
                                        sizesFound = mItemPurchaseSizes.Search(findSize)

                                        If sizesFound.Count > 0 Then
                                            .FoodItemId = sizesFound(0).FoodItemId
                                        Else
                                            'If no purchase size is found, then this issuance will not
                                            'be returned...just disqualify it.
                                            Return New FoodInstrumentIssuanceList
                                        End If


                                        '6. Grab the ItemQuantity
                                        .ItemQuantity = CDec(drv3("Quantity"))

                                        'Added to correct the printed cash value.
                                        .SetCashValue(foodsFound(0).BaseFoodCategoryId)

                                        ' Use the description from the FooddistributionItems table for the receipt line.
                                        .Description = foodsFound(0).Description

                                        ' The linkage fields come from the purchase size and
                                        ' control the "O" and "L" handling below. An empty
                                        ' LinkageType leaves the item unchanged.
                                        .LinkageDistributionItemId = sizesFound(0).LinkedDistributionItemId
                                        .LinkageTypeCode = sizesFound(0).LinkageType

                                        If Not .LinkageTypeCode = String.Empty Then
                                            Dim linkedFoodItem As New FoodDistributionItem
                                            linkedFoodItem = LoadFoodDistributionItem(.LinkageDistributionItemId)

                                            ' "O" keeps the item and adds the alternative to the
                                            ' description. For example, quantity 2 with
                                            ' ConversionFactor 1.5 appends " OR 3" and then the
                                            ' linked item's description.
                                            If .LinkageTypeCode = "O" Then
                                                .Description += " OR " & (.ItemQuantity * sizesFound(0).ConversionFactor).ToString & linkedFoodItem.Description
                                            ' "L" replaces the item with the linked one only when
                                            ' MonthNumberOdd is True. The quantity is scaled by
                                            ' ConversionFactor, but FoodItemId keeps the value
                                            ' taken from the original size.
                                            ElseIf .LinkageTypeCode = "L" And MonthNumberOdd Then
                                                .Description = linkedFoodItem.Description
                                                .DistributionItemId = linkedFoodItem.DistributionItemId
                                                .ItemQuantity *= sizesFound(0).ConversionFactor
                                            End If
                                            linkedFoodItem = Nothing
                                        End If
                                    End With

                                    theFoodInstrumentItems.Add(theFoodInstrumentItem)
                                Next

                                'Put it altogether into an FI...
                                With theFoodInstrument
                                    ' Each instrument is marked as issued and new. It expires
                                    ' GetFIExpirationDays days after LDTU; for example, 30 days
                                    ' after an LDTU of 2023-05-31 gives 2023-06-30.
                                    .DeliverySystemType = GetIssuanceTypeCode()
                                    .IssuedCode = "I"
                                    .UpdateRecordCode = "N"
                                    .ExpirationDate = DateAdd(DateInterval.Day, LocalCache.BusinessRules.GetFIExpirationDays(), ldtu)
                                    .FoodInstrumentItems = theFoodInstrumentItems
                                End With

                                'Add the FI to the FIs collection...
                                theseFoodInstruments.Add(theFoodInstrument)

                            End If

                            ' A set is still added when dtFiItems is empty, and its
                            ' FoodInstruments collection is then empty.
                            With thisNfiIssuanceSet

                                .StateWicId = strStateWICID
                                .FirstUseDate = dtFDTU
                                .LastUseDate = ldtu

                                ' When benefits start on the first of the month, the printed FDTU
                                ' is moved back to day 1 of its month, but never earlier than the
                                ' true certification effective date.
                                If LocalCache.BusinessRules.GetBenefitsStartOnFirstDayOfMonth Then

                                    Dim tmpPrintedFDTU As Date = dtFDTU

                                    ' AndAlso binds tighter than OrElse, so this is true for March
                                    ' 1 in a year divisible by 4 or March 2 in any other year. For
                                    ' example, an LDTU of 2024-03-01 gives a printed FDTU of
                                    ' 2024-02-01.
                                    If DateAndTime.Month(ldtu) = 3 _
                                        AndAlso DateAndTime.Year(ldtu) Mod 4 = 0 _
                                        AndAlso DateAndTime.DatePart(DateInterval.Day, ldtu) = 1 _
                                    OrElse DateAndTime.Month(ldtu) = 3 _
                                        AndAlso Not DateAndTime.Year(ldtu) Mod 4 = 0 _
                                        AndAlso DateAndTime.DatePart(DateInterval.Day, ldtu) = 2 Then
                                        tmpPrintedFDTU = New Date(DateAndTime.Year(ldtu), 2, 1)
                                    End If
                                    ' Steps back one day at a time to day 1. For example,
                                    ' 2023-05-17 becomes 2023-05-01, and a date already on day 1
                                    ' is unchanged.
                                    Do While Not DateAndTime.DatePart(DateInterval.Day, tmpPrintedFDTU) = 1
                                        tmpPrintedFDTU = DateAdd(DateInterval.Day, -1, tmpPrintedFDTU)
                                    Loop

                                    Dim trueCertDateOb As Date = memberInfo(0).GetTrueCertEffectiveDate
                                    ' Takes the later of the two dates by comparing ticks. For
                                    ' example, a certification date of 2023-05-10 against
                                    ' 2023-05-01 gives 2023-05-10.
                                    tmpPrintedFDTU = New Date(Math.Max(trueCertDateOb.Ticks, tmpPrintedFDTU.Ticks))

                                    .PrintedFDTU = tmpPrintedFDTU
                                Else
                                    .PrintedFDTU = dtFDTU
                                End If

                                .AgencyID = memberInfo(0).AgencyId
                                .ServiceSiteId = memberInfo(0).ClinicId
                                .AmountBreastfed = memberInfo(0).AmountBreastfeedingCode

                                ' Priority and subpriority come from the member's current
                                ' certification, not from the EBT data.
                                Dim cert As WIC.Participant.Certification = ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(theMember.CertificationId)
                                .Priority = cert.AssignedPriorityCode
                                .SubPriority = cert.AssignedSubpriorityCode

                                ' Status is evaluated as of FirstUseDate, so the same member can
                                ' get a different status code for sets with different first-use
                                ' dates.
                                .WicStatusCode = GetWicStatusAsOfDate(memberInfo(0).WicStatusCode, memberInfo(0).DateOfbirth, .FirstUseDate)


                                'Find and set full or half Package Size
                                Dim diffDate As Integer

                                ' The number of whole days from FDTU to LDTU drives the package
                                ' size. For example, a set from 2023-05-01 to 2023-05-31 gives 30.
                                diffDate = DateDiff(DateInterval.Day, dtFDTU, ldtu)

                                ' For infants, codes 2, 1 and 0 cover ranges of diffDate bounded
                                ' by the BusinessRules limits. A diffDate below 0 matches no case,
                                ' and PackageSize is left unset.
                                If .WicStatusCode = WicStatusCode.Infant Then
                                    Select Case diffDate
                                        ' The bounds are read from BusinessRules on each
                                        ' evaluation. A diffDate of 0, meaning FDTU equals LDTU,
                                        ' always falls in this first range.
                                        Case 0 To BusinessRules.GetMaxDaysHalfPackageForInfant
                                            .PackageSize = "2"
                                        Case BusinessRules.GetMaxDaysHalfPackageForInfant + 1 To BusinessRules.GetMaxDaysThreeQuarterPackageForInfant
                                            .PackageSize = "1"
                                        Case Is > BusinessRules.GetMaxDaysThreeQuarterPackageForInfant
                                            .PackageSize = "0"
                                        Case Else

                                    End Select
                                Else
                                    ' For other statuses there are four codes, from 3 for the
                                    ' shortest span to 0 beyond the three-quarter limit. As with
                                    ' infants, a negative diffDate sets nothing.
                                    Select Case diffDate
                                        Case 0 To BusinessRules.GetMaxDaysQuarterPackageForPregnant
                                            .PackageSize = "3"
                                        Case BusinessRules.GetMaxDaysQuarterPackageForPregnant + 1 To BusinessRules.GetMaxDaysHalfPackageForPregnant
                                            .PackageSize = "2"
                                        Case BusinessRules.GetMaxDaysHalfPackageForPregnant + 1 To BusinessRules.GetMaxDaysThreeQuarterPackageForPregnant
                                            .PackageSize = "1"
                                        Case Is > BusinessRules.GetMaxDaysThreeQuarterPackageForPregnant
                                            .PackageSize = "0"
                                        Case Else

                                    End Select
                                End If

                                .IssuedDate = Today


                                ' ParticipationDate uses the printed FDTU, so the month can differ
                                ' from FDTU's after the adjustments above.
                                Dim theFDTU As Date = .PrintedFDTU

                                Dim participationMonth As String = theFDTU.Month.ToString
                                ' Pads the month to two digits. For example, May 2023 gives
                                ' "202305".
                                If participationMonth.Length = 1 Then participationMonth = "0" & participationMonth
                                .ParticipationDate = theFDTU.Year.ToString & participationMonth
                                .Mailed = "N"
                                .UpdateRecord = "N"
                                .IsComplianceBuy = False
                                .FoodInstruments = theseFoodInstruments


                            End With

                            nfiIssuanceSets.Add(thisNfiIssuanceSet)

                        Next 'tblFDTUs

                    End If
                    ' Name fields come from the onsite member record. The issuance is added even
                    ' when the member has no sets.
                    With nfiIssuance
                        .FirstName = memberInfo(0).FirstName
                        .MI = memberInfo(0).MIddleInitial
                        .LastName = memberInfo(0).LastName
                        .FoodInstrumentSets = nfiIssuanceSets
                    End With
                    nfiIssuanceList.Add(nfiIssuance)
                Next
            End If
            ' The Catch below only rethrows with Throw, which keeps the original stack trace.
            Return nfiIssuanceList
        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Returns a copy of fiArg whose items that qualify for aggregation are replaced by one summed
    ''' item per FoodItemId, placed at the start of the list. All other items keep their original
    ''' relative order after them.
    ''' </summary>
    Public Function AggregateMilkToGallons(ByVal fiArg As FoodInstrument) As FoodInstrument
        Try
            Dim returnValue As New FoodInstrument
            returnValue = CType(fiArg.Copy(), FoodInstrument)
            ' The copy starts empty and is refilled below, so every input item is either re-added
            ' unchanged or folded into an aggregated line.
            returnValue.FoodInstrumentItems.Clear()
            Dim milkListForAggregation As New List(Of FoodInstrumentItem)
            Dim fiItemsMilkSizes As ItemPurchaseSizes = Nothing

            For Each fiItem As FoodInstrumentItem In fiArg.FoodInstrumentItems
                ' Items are classified by the base food category of their food item. Only milk is
                ' considered for aggregation.
                Dim fi As FoodItem = mFoodInfo.GetFoodItem(fiItem.FoodItemId)
                If fi.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Milk Then
                    fiItemsMilkSizes = GetItemPurchaseSizes(fiItem.FoodItemId)
                    ' Only milk with several purchase sizes can be aggregated. With exactly one
                    ' size, or none, the item is kept as it is.
                    If fiItemsMilkSizes.Count > 1 Then

                        Dim gallonItem As ItemPurchaseSize = Nothing
                        Dim sizeFilters As New Filters
                        sizeFilters.Add(New Filter("Quantity", OperatorType.Equal, 4), ComparerType.And)
                        ' An item qualifies only if one of its sizes has Quantity 4. The first
                        ' such size is kept for the category check below.
                        If fiItemsMilkSizes.Contains(sizeFilters) Then
                            milkListForAggregation.Add(fiItem)
                            gallonItem = fiItemsMilkSizes.Search(sizeFilters)(0)
                        Else
                            returnValue.FoodInstrumentItems.Add(fiItem)
                        End If
                        sizeFilters = Nothing

                        Dim fd As FoodDistributionItem = Nothing

                        ' Before continuing, the EBT category and subcategory of the size with
                        ' Quantity 4, or of every size when there is none, must be set. Otherwise
                        ' an exception stops the whole conversion.
                        If Not gallonItem Is Nothing Then
                            fd = LoadFoodDistributionItem(gallonItem.DistributionItemId)

                            If fd.FoodCategoryCd = "" Then
                                Throw New Exception("EBT Category not established for Distribution ID: " & fd.DistributionItemId.ToString)
                            End If
                            If fd.FoodSubcategoryCd = "" Then
                                Throw New Exception("EBT Sub-Category not established for Distribution ID: " & fd.DistributionItemId.ToString)
                            End If

                        Else
                            For Each fid As ItemPurchaseSize In fiItemsMilkSizes
                                fd = LoadFoodDistributionItem(fid.DistributionItemId)
                                If fd.FoodCategoryCd = "" Then
                                    Throw New Exception("EBT Category not established for Distribution ID: " & fd.DistributionItemId.ToString)
                                End If
                                If fd.FoodSubcategoryCd = "" Then
                                    Throw New Exception("EBT Sub-Category not established for Distribution ID: " & fd.DistributionItemId.ToString)
                                End If
                            Next
                        End If
                        fd = Nothing
                    ElseIf fiItemsMilkSizes.Count = 1 Then
                        Dim milkGallonFD As FoodDistributionItem = Nothing
                        ' With exactly one size, its distribution item must still carry both EBT
                        ' codes before the item is kept unchanged.
                        milkGallonFD = LoadFoodDistributionItem(fiItemsMilkSizes(0).DistributionItemId)
                        If milkGallonFD.FoodCategoryCd = "" Then
                            Throw New Exception("EBT Category not established for Distribution ID: " & milkGallonFD.DistributionItemId.ToString)
                        End If
                        If milkGallonFD.FoodSubcategoryCd = "" Then
                            Throw New Exception("EBT Sub-Category not established for Distribution ID: " & milkGallonFD.DistributionItemId.ToString)
                        End If
                        returnValue.FoodInstrumentItems.Add(fiItem)
                    Else
                        returnValue.FoodInstrumentItems.Add(fiItem)
                    End If
                Else
                    returnValue.FoodInstrumentItems.Add(fiItem)
                End If
            Next
            ' Builds one aggregated item per distinct FoodItemId among the qualifying milk items.
            If milkListForAggregation.Count > 0 Then
                Dim milkFiIds As IEnumerable(Of Integer) = (From fiItem In milkListForAggregation _
                                                           Select fiItem.FoodItemId).Distinct()
                ' The insertion index means aggregated items appear at positions 0, 1, … in the
                ' order their FoodItemIds first occur.
                Dim ndx As Integer = 0
                For Each milkFdId As Integer In milkFiIds
                    Dim milkItem As New FoodInstrumentItem
                    Dim milkPurchaseSizes As ItemPurchaseSizes = GetItemPurchaseSizes(milkFdId)
                    Dim milkPurchaseSizeList As New List(Of ItemPurchaseSize)
                    Dim milkGallonItem As New ItemPurchaseSize
                    ' Copies the sizes into a List so that Find can be used below. It also picks
                    ' the size with Quantity 4 as the target; if several exist, the last one wins.
                    For Each sizeItem As ItemPurchaseSize In milkPurchaseSizes
                        milkPurchaseSizeList.Add(sizeItem)
                        If sizeItem.Quantity = 4 Then
                            milkGallonItem = sizeItem
                        End If
                    Next
                    Dim gallonFD As FoodDistributionItem = LoadFoodDistributionItem(milkGallonItem.DistributionItemId)
                    With milkItem
                        ' The new line takes its description, distribution item and food item from
                        ' that size with Quantity 4. It is flagged as not a cash-value item.
                        .Description = gallonFD.Description
                        .DistributionItemId = milkGallonItem.DistributionItemId
                        .FoodItemId = milkGallonItem.FoodItemId
                        .IsCashValueFoodItem = False
                        .ItemQuantity = 0
                    End With

                    Dim milkFdItems As IEnumerable(Of FoodInstrumentItem) = _
                      From fiItem In milkListForAggregation _
                      Where fiItem.FoodItemId = milkFdId

                    Dim milkGallons As Decimal = 0
                    ' Each source item adds its quantity times its size's Quantity divided by 4.
                    ' For example, 3 items of a size with Quantity 2 plus 1 of Quantity 4 give 1.5
                    ' + 1 = 2.5.
                    For Each milkFdItem As FoodInstrumentItem In milkFdItems
                        Dim milkItemDistId As Integer = milkFdItem.DistributionItemId
                        Dim milkItemQty As Decimal = milkFdItem.ItemQuantity
                        Dim pis As New ItemPurchaseSize
                        ' The size is matched by the source item's DistributionItemId against the
                        ' sizes for this food item.
                        pis = milkPurchaseSizeList.Find(Function(sizeItem) sizeItem.DistributionItemId = milkItemDistId)
                        milkGallons += (milkItemQty * (pis.Quantity / 4))
                        pis = Nothing
                    Next
                    ' The summed total replaces the 0 set above, so a fractional result such as
                    ' 2.5 is kept as a Decimal.
                    milkItem.ItemQuantity = milkGallons
                    returnValue.FoodInstrumentItems.Insert(ndx, milkItem)
                    ndx += 1
                    milkPurchaseSizeList = Nothing
                    milkGallonItem = Nothing
                    milkItem = Nothing
                    gallonFD = Nothing
                Next
            End If
            fiItemsMilkSizes = Nothing
            milkListForAggregation = Nothing
            Return returnValue
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns a new list of copied issuances with milk aggregated in every instrument of every
    ''' set. The sets themselves are modified in place on those copies.
    ''' </summary>
    Public Function AggregateMilkToGallons(ByVal theFiIssuanceList As FoodInstrumentIssuanceList) As FoodInstrumentIssuanceList
        Try
            Dim fiIssuanceList As New FoodInstrumentIssuanceList
            For Each fiIssuance As FoodInstrumentIssuance In theFiIssuanceList
                ' Each issuance is copied with Copy before changes, and the loop below works only
                ' on these copies.
                fiIssuanceList.Add(CType(fiIssuance.Copy(), FoodInstrumentIssuance))
            Next
            For Each fiIssuance As FoodInstrumentIssuance In fiIssuanceList
                Dim aggregatedIssuance As FoodInstrumentIssuance = Nothing
                For Each fiSet As FoodInstrumentSet In fiIssuance.FoodInstrumentSets
                    Dim aggregatedSets As New FoodInstrumentSet
                    For Each theFi As FoodInstrument In fiSet.FoodInstruments
                        Dim aggregatedFoodInstrument As New FoodInstrument
                        ' Calls the single-instrument overload, which can throw if a milk
                        ' distribution item lacks its EBT category codes.
                        aggregatedFoodInstrument = AggregateMilkToGallons(theFi)
                        aggregatedSets.FoodInstruments.Add(aggregatedFoodInstrument)
                        aggregatedFoodInstrument = Nothing
                    Next
                    ' Replaces the set's instruments with the aggregated ones, keeping their
                    ' original order.
                    fiSet.FoodInstruments = aggregatedSets.FoodInstruments
                    aggregatedSets = Nothing
                Next
            Next
            Return fiIssuanceList
        Catch ex As Exception
            Throw
        End Try
    End Function

#End Region

#Region "Private Procedures"
#End Region

End Class
