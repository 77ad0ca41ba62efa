' Translates between paper-style food instrument issuance and EBT benefit structures for
' CheckProcess. ConvertFIIssuanceListToEBTIssuanceAggregatedTable walks every issuance, set,
' instrument and item. It maps each distribution item to an EBT category and subcategory with a
' unit conversion, and sums the quantities into dsEBTIssuance Aggregated rows.
' GetEBTHouseholdMoveIssuance builds a one-period benefits issuance for a member, sized from the
' gap between a previous LDTU and the household's latest outstanding LDTU, and passes it to
' DistributeFoodInstrumentsForMember. CreateFoodRxsFromEBTIssuanceList goes the other way: it
' rebuilds an issuance list from an EBT dataset, then CreateFoodRxsFromFIIssanceList turns it into
' one food prescription per set, using the lazily loaded mItemPurchaseSizes field.
#Region "Imports"

Imports WIC.Common
Imports WIC.Security
Imports WIC.Shared
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Vendor
Imports WIC.Utilities
Imports DRALENIA.BPDS.BusinessFacade
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.BusinessObjects

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports DRALENIA.BPDS.Windows.Controls
Imports Wic.Shared.Mapping

#End Region

Partial Public Class CheckProcess

#Region "Private Class Variables"
#End Region

    ''' <summary>
    ''' Flattens the issuance tree into aggregated EBT rows. Reference data (EBT categories,
    ''' subcategories and distribution items) is fetched once up front, so the per-item lookups
    ''' below run in memory. An unknown distribution item, or a non-milk item lacking an EBT
    ''' category, subcategory or positive conversion, aborts the whole conversion with an exception,
    ''' and no partial dataset is returned.
    ''' </summary>
    Public Function ConvertFIIssuanceListToEBTIssuanceAggregatedTable(ByVal fiIssuanceListToConvert As WIC.FoodInstruments.FoodInstrumentIssuanceList) As WIC.FoodInstruments.dsEBTIssuance
        Try
            Dim dsNew As New WIC.FoodInstruments.dsEBTIssuance
            ' Instance number given to new aggregated rows. It starts at 1 and advances once per
            ' food instrument set across all issuances, without resetting per issuance.
            Dim instanceNbr As Integer = 1
            Dim objEBTIssuance As New WIC.FoodInstruments.EBTIssuance
            Dim dataSet As WIC.FoodInstruments.dsFoodInstruments
            ' The category and subcategory lookups are both built from this single dataset, after
            ' which the local reference is released.
            dataSet = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetEbtCatSubcatDataset(False)
            Dim objEBTCategories As WIC.FoodInstruments.EbtCategories = New WIC.FoodInstruments.EbtCategories(dataSet)
            Dim objEBTSubCategories As WIC.FoodInstruments.EbtSubCategories = New WIC.FoodInstruments.EbtSubCategories(dataSet)
            dataSet = Nothing

            Dim translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim objFoodDistributionItems As New WIC.FoodInstruments.FooddistributionItems
            ' Distribution items arrive as XML and are deserialized into objFoodDistributionItems,
            ' which is the searchable lookup for every item in the loops below.
            Dim objFoodDistributionItemsXml As String = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().GetFoodDistributionItems()
            translator.fromXML(objFoodDistributionItemsXml, objFoodDistributionItems)
            objFoodDistributionItemsXml = Nothing
            translator = Nothing

            ' These locals are reused across iterations. The names come from the issuance, and
            ' stateId and the three dates come from the current set, so each aggregated row keeps
            ' the values current when it was first created.
            Dim fiIssuance As WIC.FoodInstruments.FoodInstrumentIssuance
            Dim firstName As String
            Dim lastName As String
            Dim fdtu As Date
            Dim ldtu As Date
            Dim printFDTU As Date
            Dim stateId As String
            Dim fiSet As WIC.FoodInstruments.FoodInstrumentSet
            Dim fi As WIC.FoodInstruments.FoodInstrument
            Dim fiItem As WIC.FoodInstruments.FoodInstrumentItem
            Dim fooddistributionItems As WIC.FoodInstruments.FooddistributionItems
            Dim filters As DRALENIA.BPDS.DataAccess.Filters
            Dim fooddistributionItem As WIC.FoodInstruments.FoodDistributionItem
            Dim foodItemQty As Decimal
            Dim ebtCategoryCode As String
            Dim ebtSubCategoryCode As String
            Dim ebtSubCatDesc As String
            Dim catSubcatUom As String
            ' Nesting is issuance, then set, then instrument, then item; every item of every
            ' instrument is aggregated.
            For Each fiIssuance In fiIssuanceListToConvert
                firstName = fiIssuance.FirstName
                lastName = fiIssuance.LastName

                For Each fiSet In fiIssuance.FoodInstrumentSets
                    stateId = fiSet.StateWicId
                    fdtu = fiSet.FirstUseDate
                    ldtu = fiSet.LastUseDate
                    printFDTU = fiSet.PrintedFDTU

                    For Each fi In fiSet.FoodInstruments
                        For Each fiItem In fi.FoodInstrumentItems
                            ' A fresh single-condition filter is built for each item:
                            ' DistributionItemId equals the item's id.
                            filters = New DRALENIA.BPDS.DataAccess.Filters
                            fooddistributionItem = New WIC.FoodInstruments.FoodDistributionItem

                            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("DistributionItemId", _
                                                  CType(OperatorType.Equal, DRALENIA.BPDS.DataAccess.OperatorType), _
                                                  CType(fiItem.DistributionItemId, Object)), _
                    DRALENIA.BPDS.DataAccess.ComparerType.And)

                            fooddistributionItems = objFoodDistributionItems.Search(filters)

                            ' Only the first matching distribution item is used. A miss falls
                            ' through to the Unknown FoodDistributionItem exception below.
                            If fooddistributionItems.Count > 0 Then
                                fooddistributionItem = fooddistributionItems(0)
                                ebtCategoryCode = fooddistributionItem.FoodCategoryCd
                                ebtSubCategoryCode = fooddistributionItem.FoodSubcategoryCd

                                ' Milk items are exempt from the category, subcategory and
                                ' conversion checks, so a milk item may reach aggregation with
                                ' empty codes and zero quantity. Every other base category must
                                ' have all three configured.
                                If ebtCategoryCode = "" Then
                                    If fooddistributionItem.BaseFoodCategoryId <> WIC.Common.Enums.BaseFoodCategory.Milk Then
                                        Throw New Exception("EBT Category not established for Distribution ID: " & fooddistributionItem.DistributionItemId.ToString())
                                    End If

                                End If
                                If ebtSubCategoryCode = "" Then
                                    If fooddistributionItem.BaseFoodCategoryId <> WIC.Common.Enums.BaseFoodCategory.Milk Then
                                        Throw New Exception("EBT Sub-Category not established for Distribution ID: " & fooddistributionItem.DistributionItemId.ToString())
                                    End If

                                End If

                                ' The description is the category code, a hyphen, then the
                                ' subcategory description from the lookup, so category "X" with
                                ' subcategory description "Y" yields "X-Y".
                                ebtSubCatDesc = ebtCategoryCode + "-" + objEBTSubCategories.GetSubcatDesc(fooddistributionItem.FoodCategoryCd, fooddistributionItem.FoodSubcategoryCd)

                                foodItemQty = 0
                                ' Converts instrument units into EBT category/subcategory units:
                                ' an item quantity of 2 with a conversion factor of 16 gives 32. A
                                ' zero or negative factor leaves the quantity at 0, which is
                                ' accepted only for milk.
                                If fooddistributionItem.EBTCatSubCatUnitConversion > 0 Then
                                    foodItemQty = fiItem.ItemQuantity * fooddistributionItem.EBTCatSubCatUnitConversion
                                Else
                                    If fooddistributionItem.BaseFoodCategoryId <> WIC.Common.Enums.BaseFoodCategory.Milk Then
                                        Throw New Exception("EBT Conversion not established for Distribution ID: " & fooddistributionItem.DistributionItemId.ToString())
                                    End If

                                End If
                                catSubcatUom = objEBTCategories.GetCatSubCatUOM(fooddistributionItem.FoodCategoryCd, fooddistributionItem.FoodSubcategoryCd)

                                'Add a subset if it does not exist; increment qty if it does
                                Dim aggRow As WIC.FoodInstruments.dsEBTIssuance.AggregatedRow
                                ' Rows are keyed by state WIC id, FDTU, LDTU, category and
                                ' subcategory. The same EBT subcategory appearing in several
                                ' items, instruments or sets with identical dates therefore
                                ' collapses into one row.
                                aggRow = dsNew.Aggregated.FindByStateWICIDFDTULDTUCatSubCat(stateId, fdtu, ldtu, ebtCategoryCode, ebtSubCategoryCode)

                                If aggRow Is Nothing Then
                                    ' Dates and numeric fields are stored as strings via CStr, so
                                    ' their text follows the current culture's formatting. The
                                    ' redemption flag, distribution item id and price recorded
                                    ' here come from whichever item first created the row.
                                    dsNew.Aggregated.AddAggregatedRow(stateId, firstName, lastName, instanceNbr, _
                                                                      CStr(fdtu), CStr(ldtu), _
                                                                      ebtCategoryCode, _
                                                                      ebtSubCategoryCode, ebtSubCatDesc, _
                                                                      foodItemQty, catSubcatUom, _
                                                                      CStr(printFDTU),
                                                                      fooddistributionItem.AllowServiceSiteRedemption,
                                                                      CStr(fooddistributionItem.DistributionItemId),
                                                                      CStr(fooddistributionItem.ServiceSiteRedemptionPrice))

                                Else

                                    ' Qty is held as text, so it is parsed to Double, added and
                                    ' written back: an existing "32" plus 16 becomes "48".
                                    aggRow.Qty = CStr(CType(aggRow.Qty, Double) + Convert.ToDouble(foodItemQty))
                                End If
                            Else
                                Throw New Exception("Unknown FoodDistributionItem")

                            End If
                        Next
                    Next
                    ' Incremented only after all instruments of the set are processed, so every
                    ' item within one set shares an instance number.
                    instanceNbr += 1
                Next
            Next

            Return dsNew
        Catch ex As Exception
            ' Throw without an argument rethrows the original exception with its stack trace
            ' intact.
            Throw

        End Try
    End Function

    ''' <summary>
    ''' Builds a single benefits issuance covering the period after the member's previous
    ''' last-day-to-use up to the household's latest outstanding LDTU. Returns Nothing when the
    ''' selected household member has no outstanding sets, or when their latest set LDTU already
    ''' equals PreviousLDTU.
    ''' </summary>
    Public Function GetEBTHouseholdMoveIssuance(ByVal CurrentMember As WIC.Participant.Member, ByVal PreviousLDTU As Date) As WIC.FoodInstruments.FoodInstrumentIssuance
        Try
            Dim ebtMoveIssuance As WIC.FoodInstruments.FoodInstrumentIssuance = Nothing
            Dim maxMemberLDTU As Date = Nothing

            ' Item(0) is read without a count check, so the household must have at least one
            ' member. After the descending sort, that member is the one with the latest
            ' LastcheckLDTU.
            Dim memberList As WIC.FoodInstruments.MemberIssuanceList = GetMembersInfos(CurrentMember.HouseholdId)
            memberList.Sort("LastcheckLDTU", SortDirection.Descending)
            Dim memberIssuance As WIC.FoodInstruments.MemberIssuance = memberList.Item(0)

            ' Fetches outstanding sets for that member as of today; the latest LastUseDate among
            ' them becomes the target end date. With no sets, maxMemberLDTU stays at the Date
            ' default and the condition below skips issuance.
            Dim fiSetList As WIC.FoodInstruments.FoodInstrumentSetListItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetOutstandingSets(memberIssuance.StateWicId, Date.Today, False)
            If fiSetList.Count > 0 Then
                fiSetList.Sort("LastUseDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
                maxMemberLDTU = fiSetList.Item(0).LastUseDate
            End If

            ' Comparing a Date to Nothing compares against Date's default value, so this tests
            ' whether an outstanding set was found.
            If maxMemberLDTU <> Nothing AndAlso PreviousLDTU <> maxMemberLDTU Then
                Dim monthlyIssuanceFromDate As DateTime = PreviousLDTU.AddDays(1)
                Dim monthlyIssuanceToDate As DateTime = maxMemberLDTU
                ' When the previous LDTU is already later than the household's, the end date
                ' becomes one month past the day after maxMemberLDTU, minus a day. If
                ' maxMemberLDTU is the 14th, nextMonth is the 15th, DateSerial gives the 15th of
                ' the following month (rolling into the next year from December), and the result
                ' is the 14th of that month.
                If PreviousLDTU > maxMemberLDTU Then
                    Dim nextMonth As Date = maxMemberLDTU.AddDays(1)
                    Dim lastDayofCurrMonth As Date = DateSerial(Year(nextMonth), Month(nextMonth) + 1, nextMonth.Day)
                    monthlyIssuanceToDate = lastDayofCurrMonth.AddDays(-1)
                End If

                ' A standalone MemberIssuance is assembled from CurrentMember rather than taken
                ' from memberList, so the issuance is computed for CurrentMember alone.
                Dim memberIssuanceForList As WIC.FoodInstruments.MemberIssuance = New WIC.FoodInstruments.MemberIssuance
                memberIssuanceForList.AgencyId = CurrentMember.AgencyId
                memberIssuanceForList.StateWicId = CurrentMember.StateWicId
                memberIssuanceForList.FirstName = CurrentMember.FirstName
                memberIssuanceForList.ClinicId = CurrentMember.ClinicId
                memberIssuanceForList.LastName = CurrentMember.LastName
                memberIssuanceForList.MIddleInitial = CurrentMember.MiddleInitial
                memberIssuanceForList.WicStatusCode = CurrentMember.WicStatusCode
                memberIssuanceForList.DateOfbirth = CurrentMember.DateOfBirth
                ' The saved certification supplies the cert start and end dates, plus the priority
                ' and subpriority codes that become the member's only certification entry.
                Dim savedCert As WIC.Participant.Certification = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetCertification(CurrentMember.CertificationId)
                memberIssuanceForList.CertStartDate = savedCert.StartDate
                memberIssuanceForList.CertEndDate = savedCert.EndDate
                Dim memberPriority As WIC.FoodInstruments.Certification = New WIC.FoodInstruments.Certification
                memberPriority.CertificationId = savedCert.CertificationId
                memberPriority.AssignedPriorityCode = savedCert.AssignedPriorityCode
                memberPriority.AssignedSubpriorityCode = savedCert.AssignedSubpriorityCode
                memberIssuanceForList.Certifications.Add(memberPriority)

                'Get the Precription information
                memberIssuanceForList.FoodPrescriptions = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescriptions(memberIssuanceForList.StateWicId, Date.Today, memberIssuanceForList.DateOfbirth)
                memberIssuanceForList.BenefitsIssuanceSet = New WIC.FoodInstruments.BenefitsIssuanceSet

                Dim packageSize As String = "0"
                Dim diff As Integer

                ' Package size is chosen from the whole-day length of the coverage window, using
                ' thresholds from the local business rules.
                diff = DateDiff(DateInterval.Day, monthlyIssuanceFromDate, monthlyIssuanceToDate)

                ' Infants use two thresholds (codes "2", "1", "0"); every other status uses three
                ' (codes "3", "2", "1", "0"). Ranges are inclusive, so a diff exactly equal to a
                ' threshold gets the same code as smaller diffs in that band. A negative diff
                ' matches no Case and leaves packageSize at "0".
                If memberIssuanceForList.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant Then
                    Select Case diff
                        Case 0 To WIC.LocalCache.BusinessRules.GetMaxDaysHalfPackageForInfant
                            packageSize = "2"
                        Case WIC.LocalCache.BusinessRules.GetMaxDaysHalfPackageForInfant + 1 To WIC.LocalCache.BusinessRules.GetMaxDaysThreeQuarterPackageForInfant
                            packageSize = "1"
                        Case Is > WIC.LocalCache.BusinessRules.GetMaxDaysThreeQuarterPackageForInfant
                            packageSize = "0"
                    End Select
                Else
                    Select Case diff
                        Case 0 To WIC.LocalCache.BusinessRules.GetMaxDaysQuarterPackageForPregnant
                            packageSize = "3"
                        Case WIC.LocalCache.BusinessRules.GetMaxDaysQuarterPackageForPregnant + 1 To WIC.LocalCache.BusinessRules.GetMaxDaysHalfPackageForPregnant
                            packageSize = "2"
                        Case WIC.LocalCache.BusinessRules.GetMaxDaysHalfPackageForPregnant + 1 To WIC.LocalCache.BusinessRules.GetMaxDaysThreeQuarterPackageForPregnant
                            packageSize = "1"
                        Case Is > WIC.LocalCache.BusinessRules.GetMaxDaysThreeQuarterPackageForPregnant
                            packageSize = "0"
                    End Select
                End If

                ' The prescription in effect for the window supplies the prescription date, the
                ' WIC status and the items of the issuance.
                Dim currPrescription As WIC.FoodInstruments.FoodPrescription = GetCurrentPrescription(memberIssuanceForList, monthlyIssuanceFromDate, monthlyIssuanceToDate)

                Dim monthlyIssuance As New WIC.FoodInstruments.BenefitsIssuance()
                With monthlyIssuance
                    ' PrintedFDTU and FDTU are both the day after PreviousLDTU; LDTU is the
                    ' computed end date.
                    .PrintedFDTU = monthlyIssuanceFromDate
                    .FDTU = monthlyIssuanceFromDate
                    .LDTU = monthlyIssuanceToDate
                    .IssueDate = Today
                    .PackageSize = packageSize
                    .ComplianceBuy = False

                    Dim tmpStr As String
                    Dim tmpDate As Date = .PrintedFDTU
                    ' ParticipationDate is the year plus a zero-padded two-digit month taken from
                    ' PrintedFDTU, so a March start gives the year followed by "03".
                    tmpStr = (tmpDate.Month).ToString()
                    If tmpStr.Length = 1 Then
                        tmpStr = "0" & tmpStr
                    End If
                    .ParticipationDate = tmpDate.Year.ToString() & tmpStr

                    .PrescriptionDate = currPrescription.PrescriptionDate
                    .WicStatusCode = currPrescription.WicStatusCode
                    ' Items are computed from the prescription, member attributes, package size,
                    ' certification dates and window start, with the final argument passed as
                    ' False.
                    .BenefitsIssuanceItems = SetBenefitIssuanceItems(currPrescription, memberIssuanceForList.DateOfbirth, memberIssuanceForList.AmountBreastfeedingCode, memberIssuanceForList.IsMotherOfMultiples, packageSize, memberIssuanceForList.GetTrueCertEffectiveDate, memberIssuanceForList.CertEndDate, monthlyIssuanceFromDate, False)
                End With
                memberIssuanceForList.BenefitsIssuanceSet.Add(monthlyIssuance)

                ' The one-issuance set is handed to DistributeFoodInstrumentsForMember, and its
                ' result is what the caller receives.
                ebtMoveIssuance = DistributeFoodInstrumentsForMember(memberIssuanceForList)

            End If
            Return ebtMoveIssuance
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Turns an EBT dataset back into food prescriptions by first rebuilding the issuance list. A
    ''' null or empty list raises an exception rather than returning Nothing. A non-empty list can
    ''' still yield Nothing from CreateFoodRxsFromFIIssanceList if it contains no sets.
    ''' </summary>
    Public Function CreateFoodRxsFromEBTIssuanceList(ByVal dsEBTIssuance As WIC.FoodInstruments.dsEBTIssuance) As WIC.FoodInstruments.FoodPrescriptions
        Try
            Dim issuanceList As WIC.FoodInstruments.FoodInstrumentIssuanceList = ConvertEBTIssuanceListToFIIssuanceList(dsEBTIssuance)
            If Not (issuanceList Is Nothing) AndAlso issuanceList.Count > 0 Then
                Return CreateFoodRxsFromFIIssanceList(issuanceList)
            Else
                Throw New Exception("Unable to create new food prescriptions!")
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Produces one prescription per food instrument set, dated at the set's FirstUseDate.
    ''' Quantities are converted to consumable units and duplicate food items are merged. Returns
    ''' Nothing rather than an empty collection when no sets are present.
    ''' </summary>
    Public Function CreateFoodRxsFromFIIssanceList(ByVal fiIssuanceList As WIC.FoodInstruments.FoodInstrumentIssuanceList) As WIC.FoodInstruments.FoodPrescriptions
        Try
            ' Purchase sizes are loaded from local reference data on first use and kept in the
            ' class field for later calls on this instance.
            If mItemPurchaseSizes Is Nothing Then
                mItemPurchaseSizes = New WIC.FoodInstruments.ItemPurchaseSizes
                CurrentLocalReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.ItemPurchaseSizes, WIC.FoodInstruments.Mapping.ItemPurchaseSizeMapping.GetMappings, mItemPurchaseSizes, Nothing, False)
            End If

            Dim foodPrescriptions As New WIC.FoodInstruments.FoodPrescriptions

            Dim fiIssuance As WIC.FoodInstruments.FoodInstrumentIssuance
            For Each fiIssuance In fiIssuanceList

                'Loop through each FISet
                Dim fiSet As WIC.FoodInstruments.FoodInstrumentSet
                For Each fiSet In fiIssuance.FoodInstrumentSets

                    Dim foodPrescription As New WIC.FoodInstruments.FoodPrescription
                    Dim foodPrescriptionItems As New WIC.FoodInstruments.FoodPrescriptionItems

                    'Loop through each fi in the fiSet
                    Dim fi As WIC.FoodInstruments.FoodInstrument
                    For Each fi In fiSet.FoodInstruments

                        'Loop through each FoodInstrumentItem in the FI
                        Dim fiItem As WIC.FoodInstruments.FoodInstrumentItem
                        For Each fiItem In fi.FoodInstrumentItems

                            Dim fiPrescriptionItem As New WIC.FoodInstruments.FoodPrescriptionItem
                            fiPrescriptionItem.StateWicId = fiSet.StateWicId
                            fiPrescriptionItem.PrescriptionDate = fiSet.FirstUseDate
                            fiPrescriptionItem.FoodItemId = fiItem.FoodItemId

                            Dim itemPurchaseSizes As WIC.FoodInstruments.ItemPurchaseSizes
                            itemPurchaseSizes = New WIC.FoodInstruments.ItemPurchaseSizes

                            Dim filters As DRALENIA.BPDS.DataAccess.Filters
                            filters = New DRALENIA.BPDS.DataAccess.Filters

                            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("DistributionItemId", _
                                                CType(OperatorType.Equal, DRALENIA.BPDS.DataAccess.OperatorType), _
                                                CType(fiItem.DistributionItemId, Object)), _
                        CType(DRALENIA.BPDS.DataAccess.ComparerType.And, DRALENIA.BPDS.DataAccess.ComparerType))

                            ' Matches by distribution item id and uses only the first purchase
                            ' size found: 3 instruments of an item whose purchase size quantity is
                            ' 12 become 36. Without a match, the item quantity passes through
                            ' unchanged.
                            itemPurchaseSizes = Me.mItemPurchaseSizes.Search(filters)
                            ' Conversion factor is applied to the qty so that the Item Qty is represented in consumable quantities.
                            If itemPurchaseSizes.Count > 0 Then
                                fiPrescriptionItem.ItemQuantity = fiItem.ItemQuantity * itemPurchaseSizes.Item(0).Quantity
                            Else
                                fiPrescriptionItem.ItemQuantity = fiItem.ItemQuantity
                            End If

                            foodPrescriptionItems.Add(fiPrescriptionItem)
                        Next
                    Next

                    ' Dedupe any duplicate FoodItems so they are added together in the prescription
                    Dim dedupedFoodPrescriptionItems As New WIC.FoodInstruments.FoodPrescriptionItems

                    Dim foodPrescriptionItem As WIC.FoodInstruments.FoodPrescriptionItem
                    ' Merges items from all instruments of the set by FoodItemId. The inner loop
                    ' counts positions until a match, so index points at the existing entry. The
                    ' first occurrence's own object stays in the list and later duplicates'
                    ' quantities are added onto it, so 36 and 12 for the same food item become one
                    ' item of 48.
                    For Each foodPrescriptionItem In foodPrescriptionItems
                        Dim foodItemFound As Boolean = False
                        Dim index As Integer = 0
                        Dim scanningPrescriptionItem As WIC.FoodInstruments.FoodPrescriptionItem
                        For Each scanningPrescriptionItem In dedupedFoodPrescriptionItems
                            If foodPrescriptionItem.FoodItemId = scanningPrescriptionItem.FoodItemId Then
                                foodItemFound = True
                                Exit For
                            Else
                                index += 1
                            End If
                        Next

                        If (foodItemFound) Then
                            ' Add quantities
                            dedupedFoodPrescriptionItems.Item(index).ItemQuantity += foodPrescriptionItem.ItemQuantity
                        Else
                            dedupedFoodPrescriptionItems.Add(foodPrescriptionItem)
                        End If
                    Next

                    foodPrescription.FoodPrescriptionItems = dedupedFoodPrescriptionItems
                    foodPrescription.HasEnhancedBreastfeedingItems = False
                    foodPrescription.PrescriptionDate = fiSet.FirstUseDate
                    foodPrescription.StateWicId = fiSet.StateWicId

                    ' The member is fetched per set so the WIC status can be evaluated as of the
                    ' set's first use date rather than today.
                    Dim member As WIC.Participant.Member =
                        WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetMember(fiSet.StateWicId)
                    foodPrescription.WicStatusCode =
                        GetWicStatusAsOfDate(member.WicStatusCode, member.DateOfBirth, fiSet.FirstUseDate)

                    foodPrescriptions.Add(foodPrescription)
                Next
            Next

            ' An empty result is reported as Nothing, so callers must check for Nothing rather
            ' than for a zero count.
            If foodPrescriptions.Count > 0 Then
                Return foodPrescriptions
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw
        End Try

    End Function

End Class
