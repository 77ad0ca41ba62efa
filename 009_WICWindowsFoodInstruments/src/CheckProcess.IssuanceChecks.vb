' Runs the per-member checks that decide whether and how food benefits are issued. It covers
' education contacts, pending proof, special prescription end dates and the infant-to-child
' switch, and works out how many extra benefit sets to issue. It also holds date helpers, lookups
' into reference data that is loaded into class fields on first use, a splitter for overfull
' checks, and address label printing. Most checks report a problem in one of two ways: a message
' box, or, when the caller turns message boxes off, DisplayAsError and ErrorText set on the
' MemberIssuance for the results grid. The checks read shared fields such as
' mSelectedFoodPrescription, mFoodInfo and mShowMaxBenefits, which must be set before they are
' called.
Imports Wic.FoodInstruments
Imports WIC.[Shared].Settings
Imports WIC.LocalCache
Imports WIC.Participant
Imports DRALENIA.BPDS.DataAccess
Imports System.Text
Imports CommonEnums = WIC.Common.Enums

Partial Public Class CheckProcess

#Region " Class Member Variables "

#End Region


#Region " Private Methods "

    ''' <summary>
    ''' Returns True when enough qualifying contacts exist, or when there are too few but the
    ''' earliest contact is no more than 30 days old. For example, with requiredContacts 2, one
    ''' qualifying contact and an earliest contact 40 days ago, the result is False; if that contact
    ''' were 20 days ago, the result is True.
    ''' </summary>
    Private Function AreRequiredContactsPresent(ByVal issuanceMember As MemberIssuance, ByVal requiredContacts As Integer) As Boolean
        Try
            ' Sort EducationContacts object by ContactDate
            '=================================================
            issuanceMember.EducationContacts.Sort("ContactDate", SortDirection.Ascending)

            ' Starts at zero, so a list with no contacts on or after CertStartDate still leads to
            ' the 30-day grace test below.
            Dim contactCount As Integer
            If issuanceMember.EducationContacts.Count > 0 Then
                For Each contactItem As WIC.FoodInstruments.EducationContact In issuanceMember.EducationContacts
                    ' contact date is greater than or equal to certStartdate and the method was telephone (MethodCode=1)
                    If (contactItem.ContactDate >= issuanceMember.CertStartDate) AndAlso contactItem.MethodCode = 1 Then
                        contactCount += 1
                    End If
                Next
            Else
                ' A member with no education contacts at all fails outright; the grace period does
                ' not apply.
                Return False
            End If
            If contactCount < requiredContacts Then
                ' Items(0) is the earliest contact because of the ascending sort above, whatever
                ' its method or date. The sort changes the order of the member's own list in
                ' place.
                If DateDiff(DateInterval.Day, issuanceMember.EducationContacts.Items(0).ContactDate, Today) > 30 Then
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns True only for an infant whose 365th day of age falls strictly inside the benefit
    ''' period FDTU to LDTU while no valid prescription for that period is for a child. For example,
    ''' FDTU 350 days after birth and LDTU 380 days after birth qualifies; a period that starts or
    ''' ends on exactly day 365 does not.
    ''' </summary>
    Private Function CheckInfantToChild(ByVal issuanceMember As MemberIssuance, ByVal FDTU As Date, ByVal LDTU As Date) As Boolean
        Try

            ' if a member turns a year old in the first set
            ' then check if the food prescription for the next set is for a child
            If issuanceMember.WicStatusCode = CommonEnums.WicStatusCode.Infant AndAlso
                (((DateDiff(DateInterval.Day, issuanceMember.DateOfbirth, FDTU) < 365) And
                     (DateDiff(DateInterval.Day, issuanceMember.DateOfbirth, LDTU) > 365))) Then
                ' this member will get a different food prescription
                ' is it a child's prescription?
                Dim foodP As FoodPrescriptions = GetValidFoodPrescriptions(issuanceMember.FoodPrescriptions, FDTU, LDTU)
                ' One child prescription among the valid ones is enough to pass the member.
                For Each fp As FoodPrescription In foodP
                    If fp.WicStatusCode = CommonEnums.WicStatusCode.Child Then
                        Return False
                    End If
                Next
                ' No child prescription covers the period, so the caller is told this member needs
                ' attention.
                Return True

            Else
                Return False
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns True when a special item of the selected prescription has ended before the benefit
    ''' set starts, meaning the item is not active for the period; it also clears CanAvailBenefits
    ''' on the member. With message boxes on, every expired item is gathered into one message shown
    ''' at the end. With them off, the first expired item is written to the member's error fields
    ''' and returned at once. If no prescription is selected, the result is False.
    ''' </summary>
    Private Function CheckRXEndDate(ByVal issuanceMember As MemberIssuance, ByVal FDTU As Date, ByVal LDTU As Date, Optional ByVal ShowMsgBoxes As Boolean = True) As Boolean
        Try
            Dim msgContent As New StringBuilder
            ' The header is built ahead of time but is shown only if at least one reason is
            ' appended below.
            Dim headerMsg As String = "Benefits will not be issued for participant " & issuanceMember.StateWicId & " " & issuanceMember.LastName & ", " & issuanceMember.FirstName

            ' Indicates at least one special food rx exists for the benefit set and is not active
            Dim specialRxNotActive As Boolean = False

            ' The special food that we want to print on the msgbox for error
            Dim specialFoodItem As New FoodItem

            ' Cycle through all the food rx items
            If Not mSelectedFoodPrescription Is Nothing Then
                ' Only items with a SpecialRxEndDate set are tested; Compare above zero means FDTU
                ' is later than the end date, so an end date equal to FDTU still counts as active.
                For Each rxI As FoodPrescriptionItem In mSelectedFoodPrescription.FoodPrescriptionItems
                    ' Check if this is a food rx with a special termination date and does special rx end date occur before first day of the benefit set? 
                    ' return true (food is not active during the benefit period)
                    If rxI.SpecialRxEndDate <> Nothing AndAlso Date.Compare(FDTU, rxI.SpecialRxEndDate) > 0 Then
                        issuanceMember.CanAvailBenefits = False
                        specialRxNotActive = True
                        ' Retrieve foodItem object based on this foodRx object
                        specialFoodItem = mFoodInfo.GetFoodItem(rxI.FoodItemId)
                        If ShowMsgBoxes Then
                            msgContent.Append(vbCrLf & vbCrLf & "Reason: Food prescription contains special prescription """ & CStr(rxI.FoodItemId) & " - " & specialFoodItem.Description &
                                                     """ which expires on " & rxI.SpecialRxEndDate.ToString("MM/dd/yyyy") &
                                                     " for benefit set " & FDTU.ToString("MM/dd/yyyy") & " - " & LDTU.ToString("MM/dd/yyyy") & ".")
                        Else
                            ' show error in checks issue results grid
                            issuanceMember.DisplayAsError = True
                            issuanceMember.ErrorText = "Food prescription contains special prescription """ & CStr(rxI.FoodItemId) & " - " & specialFoodItem.Description &
                                                     """ which expires on " & rxI.SpecialRxEndDate.ToString("MM/dd/yyyy") &
                                                     " for benefit set " & FDTU.ToString("MM/dd/yyyy") & "-" & LDTU.ToString("MM/dd/yyyy") & "."
                            ' Stops at the first expired item, so the grid shows a single reason
                            ' even when more items have expired.
                            Return specialRxNotActive
                        End If
                    End If
                Next
            End If

            ' Uses a non-short-circuit And, which is harmless here because both operands are plain
            ' Booleans.
            If specialRxNotActive And ShowMsgBoxes Then
                MsgBox(headerMsg & msgContent.ToString, MsgBoxStyle.Information, ISSUECHECKSTITLE)
            End If

            Return specialRxNotActive

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Returns False only when the member has a pending proof (the general flag, or a residency
    ''' proof equal to the pending value from BusinessRules) and the single allowed set has already
    ''' been issued. Every other member passes.
    ''' </summary>
    Private Function FirstSetAllowed(ByVal issuanceMember As MemberIssuance, Optional ByVal showMsgBoxes As Boolean = True) As Boolean
        ' Purpose: If the member's proof is pending they are only allowed one set of benefits. 
        '   If benefits were issued during a previous certification period we look for an issuance;
        '   otherwise we look only within this period.
        If issuanceMember.PendingProof OrElse issuanceMember.ResidencyProof = BusinessRules.GetPendingResidencyProofValue() Then
            ' PendingProofBenefitIssued is taken as already computed on the member; this method
            ' does not search any issuance history.
            If issuanceMember.PendingProofBenefitIssued Then
                If showMsgBoxes Then
                    MsgBox("Benefits cannot be issued for participant " & issuanceMember.StateWicId & " " & issuanceMember.LastName & ", " & issuanceMember.FirstName &
                           vbCrLf & "Reason: Participant has a proof pending and has already received their one allowed set of benefits.",
                           MsgBoxStyle.Information, ISSUECHECKSTITLE)
                Else
                    issuanceMember.ErrorText = "Has a proof pending and has already received the one set of benefits allowed."
                    issuanceMember.DisplayAsError = True
                End If
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Returns how many sets to issue beyond the first. A pending proof gives -1 and may warn;
    ''' otherwise the resolved frequency code gives M 0, B 1 and T 2, and any other code leaves the
    ''' Integer default of 0. mShowMaxBenefits overrides every case, pending proof included, with
    ''' 11.
    ''' </summary>
    Private Function GetAdditionalSetCount(ByVal issuanceMember As MemberIssuance, Optional ByVal showWarningMsg As Boolean = False) As Integer

        Dim additionaSetCount As Integer

        ' Uses the same pending-proof test as FirstSetAllowed, so the two checks agree on which
        ' members are limited.
        If issuanceMember.PendingProof OrElse issuanceMember.ResidencyProof = BusinessRules.GetPendingResidencyProofValue() Then
            additionaSetCount = -1
            ' Tests the member's raw code, not the resolved one, so a member with an empty code
            ' still gets the warning.
            If issuanceMember.IssuanceFrequency <> "M" Then
                If showWarningMsg Then
                    MsgBox("Benefits will be limited to 1 issuance for participant " & issuanceMember.StateWicId & " " & issuanceMember.LastName & ", " & issuanceMember.FirstName &
                                   vbCrLf & "Reason: Participant has a proof pending.",
                                   MsgBoxStyle.Information, ISSUECHECKSTITLE)
                Else
                    issuanceMember.DisplayAsError = True
                    issuanceMember.ErrorText = "Participant has a proof pending and will be limited to one issuance."
                End If
            End If
        Else
            ' Resolves an empty member code through the service site lookup before mapping it to a
            ' count.
            Dim issuanceFrequency As String = GetIssuanceFrequency(issuanceMember.IssuanceFrequency)
            If issuanceFrequency = "M" Then
                additionaSetCount = 0
            ElseIf issuanceFrequency = "B" Then
                additionaSetCount = 1
            ElseIf issuanceFrequency = "T" Then
                additionaSetCount = 2
            End If
        End If

        ' Placed last so that it replaces whatever value the branches above chose.
        If mShowMaxBenefits Then
            additionaSetCount = 11
        End If

        Return additionaSetCount

    End Function

    ''' <summary>
    ''' Resolves the frequency code in this order: the member's own code if not empty, then the code
    ''' of the service site that matches the current staff member's clinic and agency, and finally
    ''' "T".
    ''' </summary>
    Private Function GetIssuanceFrequency(ByVal memberIssuanceFrequency As String) As String

        Dim issuanceFrequency As String = "T"
        If memberIssuanceFrequency <> "" Then
            issuanceFrequency = memberIssuanceFrequency
        ElseIf WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.Location.ClinicId.ToString <> "" Then
            ' if the issuance frequency at the menber level is a null, receive the value from the ServiceSites mapped table ("ServiceSiteId", (DataDictionary.ClinicId)
            ' if the match cannot be found in PPIS BPDS Mapping, then default to "T" (trimonthly)
            Dim searchFilters As New Filters
            Dim alServiceSites As New WIC.Utilities.ServiceSites
            Dim resultServiceSites As New WIC.Utilities.ServiceSites
            Dim localRefData As New LocalCache.LocalReferenceData
            ' Fills the service site list from the local reference cache on each call; unlike
            ' other lookups in this class, it is not kept in a field.
            localRefData.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, alServiceSites, Nothing, False)
            searchFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.Location.ClinicId.ToString), ComparerType.And_)
            searchFilters.Add(New Filter("AgencyId", OperatorType.Equal, WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.Location.AgencyId.ToString), ComparerType.And_)
            resultServiceSites = alServiceSites.Search(searchFilters)
            localRefData = Nothing
            searchFilters = Nothing
            ' Only a single unambiguous match is used; zero or several matches keep the "T"
            ' default.
            If resultServiceSites.Count = 1 Then
                If resultServiceSites.Item(0).IssuanceFrequencyCode.ToString <> "" Then
                    issuanceFrequency = resultServiceSites.Item(0).IssuanceFrequencyCode
                End If
            End If
        End If
        Return issuanceFrequency

    End Function


    ''' <summary>
    ''' Returns the certification start date, except for a one-year-old whose certification starts
    ''' after the first birthday but less than six months after it. In that case it returns the
    ''' first birthday, so the child prescription starts at age one. For example, a certification
    ''' starting four months after the first birthday gives the first birthday. The Date value is
    ''' returned as a String.
    ''' </summary>
    Private Function GetChildRXStartDate(ByVal issuanceMember As MemberIssuance) As String
        Try
            Dim age As Collection
            If Not issuanceMember.GetTrueCertEffectiveDate = Nothing Then
                ' Age is measured up to today, not to the certification date, and only the
                ' whole-years part, age(1), is used below.
                age = GetAgeWithTypes(issuanceMember.DateOfbirth, Today)
                If age(1) = 1 Then
                    Dim oneYearDOB As Date = DateAdd(DateInterval.Year, 1, issuanceMember.DateOfbirth)
                    If oneYearDOB <> issuanceMember.CertStartDate Then
                        Dim sixMonthsPostOneYearDOB As Date = DateAdd(DateInterval.Month, 6, oneYearDOB)
                        If issuanceMember.CertStartDate < sixMonthsPostOneYearDOB Then
                            Return oneYearDOB
                        End If
                    End If
                End If
            End If
            Return issuanceMember.CertStartDate
        Catch ex As Exception
            Throw
        End Try
    End Function


    ''' <summary>
    ''' Returns a one-based Collection of whole years, months and days from StartDate to EndDate,
    ''' borrowing from months and years when a part goes negative. For example, from the 20th of
    ''' January to the 5th of March in the same year: 0 years, 2 months and -15 days becomes 1 month
    ''' and 5 + (31 - 20) = 16 days.
    ''' </summary>
    Private Function GetAgeWithTypes(ByVal StartDate As Date, ByVal EndDate As Date) As Collection
        Dim retValAge As New Collection()
        Dim Year_ As Integer
        Dim month_ As Integer
        Dim day_ As Integer
        Try
            Dim year1 As Integer = DatePart(DateInterval.Year, StartDate)
            Dim Year2 As Integer = DatePart(DateInterval.Year, EndDate)
            Year_ = Year2 - year1
            Dim month1 As Integer = DatePart(DateInterval.Month, StartDate)
            Dim month2 As Integer = DatePart(DateInterval.Month, EndDate)
            month_ = month2 - month1
            Dim day1 As Integer = DatePart(DateInterval.Day, StartDate)
            Dim day2 As Integer = DatePart(DateInterval.Day, EndDate)
            day_ = day2 - day1
            If day_ < 0 Then
                month_ = month_ - 1
                ' Borrowed days use the length of StartDate's month, not the month just before
                ' EndDate.
                day_ = day2 + (Date.DaysInMonth(year1, month1) - day1)
            End If
            If month_ < 0 Then
                Year_ = Year_ - 1
                ' A month borrow always follows the day borrow, so a day deficit can also cause a
                ' year borrow.
                month_ = 12 + month_
            End If
            retValAge.Add(Year_)
            retValAge.Add(month_)
            retValAge.Add(day_)
            Return retValAge
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Finds one food distribution item by id in a list kept in a class field, loading it from the
    ''' local reference cache on the first call. Returns the first match, or Nothing when the id is
    ''' not found.
    ''' </summary>
    Private Function LoadFoodDistributionItem(ByVal distributionItemId As Integer) As FoodDistributionItem
        Try
            Dim result As New FooddistributionItems
            ' Later calls reuse the cached list, so changes to the reference data after the first
            ' load are not seen by this instance.
            If mFoodDistributionItems Is Nothing Then
                mFoodDistributionItems = New FooddistributionItems
                CurrentLocalReferenceData.GetData(LocalReferenceData.TableEnum.FoodDistributionItem, Mapping.FoodDistributionItemMapping.GetMappings, mFoodDistributionItems, Nothing, False)
            End If
            Dim alFilters As New Filters
            alFilters.Add(New Filter("DistributionitemId", OperatorType.Equal, distributionItemId), ComparerType.And_)
            result = mFoodDistributionItems.Search(alFilters)
            If result.Count > 0 Then
                Return result(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Returns every purchase size for the food item, from a list loaded from the local reference
    ''' cache into mItemPurchaseSizes on first use and reused afterwards.
    ''' </summary>
    Public Function GetItemPurchaseSizes(ByVal foodItemId As Integer) As ItemPurchaseSizes
        If mItemPurchaseSizes Is Nothing Then
            mItemPurchaseSizes = New ItemPurchaseSizes

            CurrentLocalReferenceData.GetData(LocalReferenceData.TableEnum.ItemPurchaseSizes, Mapping.ItemPurchaseSizeMapping.GetMappings(), mItemPurchaseSizes, Nothing, False)
        End If

        Dim result As New ItemPurchaseSizes
        Dim itemFilters As New Filters()

        itemFilters.Add(New Filter("FoodItemId", OperatorType.Equal, foodItemId), ComparerType.And_)

        result = mItemPurchaseSizes.Search(itemFilters)
        Return result

    End Function 'GetItemPurchaseSizes

    ''' <summary>
    ''' Checks if the member, or one of the risk factors of the member's certification, is flagged as high risk.
    ''' </summary>
    Private Function IsHighRisk(ByVal member As MemberIssuance) As Boolean

        ' The member's own flag is checked first, so the service call below is made only when it
        ' is not set.
        Dim highRisk As Boolean = False
        If member IsNot Nothing AndAlso member.IsHighRisk Then highRisk = True

        If highRisk = False Then

            Dim certRiskFactors As RiskFactors = Nothing

            ' Fetches the risk factors of the member's certification through the participant
            ' service; one flagged factor is enough to return True.
            certRiskFactors = ServiceAgents.Instance.ParticipantServicesAgent.GetCertificationRiskFactors(member.CertificationId)

            If certRiskFactors IsNot Nothing Then
                For Each factor As RiskFactor In certRiskFactors
                    If factor.IsHighRisk Then
                        highRisk = True
                        Exit For
                    End If
                Next
            End If

        End If


        Return highRisk

    End Function 'IsHighRisk

    ''' <summary>
    ''' Builds the year followed by a two-digit month from the printed FDTU, so a March FDTU gives
    ''' the year followed by "03".
    ''' </summary>
    Private Function CalculateParticipationDate(ByVal printedFDTU As Date) As String
        'MSDE code requires participation date to be in the format YYYYMM
        Try
            Dim monthText, pd As String
            With printedFDTU
                monthText = .Month.ToString
                ' Pads single-digit months so the result is always six characters for four-digit
                ' years.
                If monthText.Length = 1 Then
                    monthText = "0" & monthText
                End If

                pd = .Year.ToString & monthText

            End With

            Return pd

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    '''<Summary>
    ''' Checks if there are more than 7 items with distribution code 1 or 2.  If so, DB prints 
    ''' overage of those items on a second check, which is not what we want, and generates info 
    ''' message to the user.
    ''' </Summary>
    Private Sub CheckMaximumItemsOnCheck(ByRef FoodInstrumentSet As FoodInstrumentSet)

        ' For each instrument with more than seven items, moves surplus items with distribution
        ' rule "1" or "2", starting from the last, onto a new instrument added to the same set. If
        ' too few items can be moved, it shows a message instead. For example, with ten items the
        ' surplus is three, so up to three qualifying items are moved.
        Try
            Dim mCount As Short
            Dim itemCount As Integer
            Dim i As Integer
            Dim MaxItemNotReached As Boolean = False
            itemCount = 0 : i = 0

            If FoodInstrumentSet IsNot Nothing Then
                ' Walks instruments backward with bounds fixed at the start of the loop, so
                ' instruments appended inside the loop are not checked again.
                For j As Integer = FoodInstrumentSet.FoodInstruments.Count - 1 To 0 Step -1

                    If FoodInstrumentSet.FoodInstruments(j).FoodInstrumentItems IsNot Nothing AndAlso
                        FoodInstrumentSet.FoodInstruments(j).FoodInstrumentItems.Count > 7 Then
                        Dim alRemoved As New FoodInstrumentItems
                        itemCount = FoodInstrumentSet.FoodInstruments(j).FoodInstrumentItems.Count - 7 ' this is the number of extra items
                        i = 0
                        ' Walks items backward so that RemoveAt does not shift the indexes still
                        ' to be visited.
                        For mCount = CShort(FoodInstrumentSet.FoodInstruments(j).FoodInstrumentItems.Count - 1) To 0 Step -1
                            If itemCount = 0 Then
                                Exit For
                            End If
                            Dim mFoodItem As FoodItem = mFoodInfo.GetFoodItem(FoodInstrumentSet.FoodInstruments(j).FoodInstrumentItems(mCount).FoodItemId)
                            ' Items with any other rule, or with no matching food item, stay on
                            ' the original instrument.
                            If mFoodItem IsNot Nothing AndAlso (mFoodItem.DistributionRuleCode = "1" Or mFoodItem.DistributionRuleCode = "2") Then
                                'Remove the extra item so it can be added to a second check
                                alRemoved.Add(FoodInstrumentSet.FoodInstruments(j).FoodInstrumentItems(mCount))
                                FoodInstrumentSet.FoodInstruments(j).FoodInstrumentItems.RemoveAt(mCount)
                                itemCount -= 1

                            End If


                        Next

                        If alRemoved.Count > 0 Then
                            Dim tempFoodInstrument As New FoodInstrument
                            ' The new instrument gets the issuance type and the "I" and "N" codes;
                            ' other fields keep their defaults.
                            tempFoodInstrument.DeliverySystemType = GetIssuanceTypeCode()
                            tempFoodInstrument.IssuedCode = "I"
                            tempFoodInstrument.UpdateRecordCode = "N"
                            tempFoodInstrument.FoodInstrumentItems = alRemoved
                            FoodInstrumentSet.FoodInstruments.Add(tempFoodInstrument)
                        End If

                        ' A surplus left at this point means the instrument still holds more than
                        ' seven items; the user is told, and the items are left in place.
                        If itemCount > 0 Then
                            MsgBox("There are more than 7 items on the participant's food prescription indicating print on the same specific check. Please contact the Help Desk to reduce the number of items to 7 or less.", MsgBoxStyle.Information, "Issue Checks")
                        End If


                    End If

                Next
            End If
        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Returns the result date of the participant's most recent blood work, but only when that work
    ''' is delayed or its exception reason requires a note. Otherwise it returns the default Date,
    ''' which callers can treat as no date.
    ''' </summary>
    Private Function GetBloodWorkDate(ByVal stateWicId As String) As Date

        Dim mostRecentBW As BloodWork
        Dim noBWDate As Date = Nothing

        ' Loads the whole participant through the service only to read its blood work items.
        Dim participantRecord As Participant.Participant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(stateWicId)
        mostRecentBW = participantRecord.BloodworkItems.MostRecent()
        If mostRecentBW IsNot Nothing Then
            If mostRecentBW.IsDelayed OrElse mostRecentBW.DoesBWExcpReasonReqNote Then
                Return mostRecentBW.ResultDate
            End If
        End If

        Return noBWDate

    End Function


    ''' <summary>
    ''' Shows the label options dialog and, on OK, prints address labels for either one member or
    ''' the whole household identified by id.
    ''' </summary>
    Public Sub GenerateAddressLabels(ByVal id As String, ByVal memberOnly As Boolean)

        Using frm As New Common.frmGenerateAddressLabelForChecks


        If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim labelReportManager As New Windows.Reporting.ReportManager
            Dim labelPrintSettings As New Windows.Reporting.PrintSettings
            Dim labelReportEngine As New Windows.Reporting.ReportEngine
            Dim reportParam As New WIC.Reporting.ReportParameter

            Dim strLabelType As String = frm.CtlAddressLabels.LabelType
            Dim labelType As Wic.Common.AddressLabelSettings.lteLabelTypeEnumType
            ' A label type with no matching case leaves labelType at its enum default.
            Select Case strLabelType
                Case "Avery4013"
                    labelType = Wic.Common.AddressLabelSettings.lteLabelTypeEnumType._4013
                Case "Avery5160"
                    labelType = Wic.Common.AddressLabelSettings.lteLabelTypeEnumType._5160
                Case "Avery5163"
                    labelType = Wic.Common.AddressLabelSettings.lteLabelTypeEnumType._5163
            End Select


            ' AD-867 changes start
            Dim findStateWicId As New HouseholdAddressLabels

            ' memberOnly picks between the member and household label lookups; both take the same
            ' id.
            If memberOnly Then
                findStateWicId = ServiceAgents.Instance.ParticipantServicesAgent.GetAddressLabelsForMember(id)
            Else
                findStateWicId = ServiceAgents.Instance.ParticipantServicesAgent.GetAddressLabelsForHousehold(id)
            End If

            labelPrintSettings.PaperOrientation = WIC.Reporting.PaperOrientation.Landscape

            Dim reportParameters(0) As WIC.Reporting.ReportParameter
            reportParameters(0) = New WIC.Reporting.ReportParameter
            reportParameters(0).Name = "parReportName"
            reportParameters(0).Value = "Address Label for Benefits"
            ' Sends one landscape, single-sided copy straight to the label printer; the
            ' labelPrintSettings orientation set above is not passed in this call.
            Windows.Reporting.ReportManager.SendReportToPrinter(New HouseholdAddressLabelsReportDefinition(findStateWicId, reportParameters, labelType), PrinterType.Label, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Simplex)

        End If
        End Using

    End Sub

#End Region

End Class
