' Decides whether a member may receive a benefit set for the period held in mFDTU through mLDTU,
' and returns an InvalidBenefitReason. IsValidBenefitsPeriod runs its checks in a fixed order and
' returns at the first one that fails: duplicate dates, then certification end, termination or
' categorical ineligibility, then prescriptions, breastfeeding rules, blood work, special
' prescription end and the infant-to-child package. Most failures either show a message box or set
' DisplayAsError and ErrorText on the member, depending on ShowMsgBoxes. The class fields mFDTU,
' mLDTU and mPrintedFDTU are read throughout, while mSelectedFoodPrescription and mErrMsgSent are
' written here and read across checks. GetCurrentPrescription picks the prescription to use,
' relying on GetValidFoodPrescriptions for the date window and on GetWicStatusAsOfDate to treat
' infants older than 365 days as children.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Calendar
Imports WIC.FoodInstruments
Imports DRALENIA.BPDS.DataAccess.Filter
Imports WIC.LocalCache
Imports WIC.Windows.Reporting
Imports WIC.ServiceAgents
Imports WIC.Reporting.DataSets
Imports WIC.Reporting.DataSets.WICWIFVoucherFoodTypesDataSet
Imports WIC.Security
Imports WIC.Windows.Common
Imports WIC.Utilities
Imports WIC.Vendor
Partial Public Class CheckProcess

#Region " IsValidBenefitsPeriod "


    ''' <summary>
    ''' Expects mFDTU and mLDTU to be set before the call; returns ibrIsValidBenefit only when every
    ''' check passes. Some outcomes also mutate the member (CanAvailBenefits, DisplayAsError,
    ''' ErrorText) or class fields, so callers should read those after the call.
    ''' </summary>
    Public Function IsValidBenefitsPeriod(ByVal MemberIssuance As MemberIssuance, Optional ByVal ShowMsgBoxes As Boolean = True) As InvalidBenefitReason
        Try

            Dim printedfdtu As Date
            Dim CompMonth As String
            Dim CatMonth As String
            Dim PrintMonth As String
            Dim month As String
            Dim EffectiveNotMetOrExpired As Boolean
            Dim monthdiffbetweencertbegineligibility As Integer
            Dim cbe As Boolean
            Dim ageOnEffectiveDate As Date
            Dim minfdtu As Date
            Dim trueeffdate As Date
            Dim certenddate As Date
            Dim monthAddedToCertEndDate As Integer
            Dim bwissuancelimit As Integer
            Dim latestbwdate As Date
            Dim bwdueDate As Date

            Dim isFirstSetOfBenefits As Boolean

            ' Stays zero unless the minimum-FDTU adjustment below runs, so the certification end
            ' date is shifted by zero days in that case.
            monthAddedToCertEndDate = 0

            trueeffdate = Date.Today

            ' A MinValue printed FDTU means none was recorded, so the current FDTU stands in; both
            ' the duplicate check and the printed-month comparison depend on this.
            If mPrintedFDTU = Date.MinValue Then
                mPrintedFDTU = mFDTU
            End If

            ' Computed before any return because it decides both whether the all-issued message is
            ' shown and whether the fully breastfed infant rule applies.
            isFirstSetOfBenefits = mPossibleFISetListItems.IsFirstSetOfBenefits(MemberIssuance.StateWicId, mFDTU, mLDTU)

            'should have passed in hh fi benefits. There is another check in code for certain packages so we do not issue 2 first fruits packages in same name
            If mHHIssuedFiSetListItems.ListContainsMatchingSetWithDates(MemberIssuance.StateWicId, mPrintedFDTU, mFDTU, mLDTU) Then
                ' A duplicate set returns at once with no message and no error text on the member.
                Return InvalidBenefitReason.ibrDuplicateBenefitDates
            End If

            trueeffdate = MemberIssuance.GetTrueCertEffectiveDate()

            ' The certification's minimum FDTU may be an empty date, in which case no adjustment
            ' of the anchor date is made below.
            minfdtu = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetCertificationMinFDTU(MemberIssuance.CertificationId)

            ' Chooses the anchor date by status: birth date for infants, delivery date for
            ' breastfeeding and non-breastfeeding, true effective date for children and pregnant
            ' members; any other status leaves it at the default date.
            Select Case MemberIssuance.WicStatusCode
                Case WIC.Common.Enums.WicStatusCode.Infant
                    ageOnEffectiveDate = MemberIssuance.DateOfbirth
                Case WIC.Common.Enums.WicStatusCode.Child
                    ageOnEffectiveDate = trueeffdate
                Case WIC.Common.Enums.WicStatusCode.BreastFeeding, WIC.Common.Enums.WicStatusCode.NonBreastFeeding
                    ageOnEffectiveDate = MemberIssuance.ActualDeliveryDate
                Case WIC.Common.Enums.WicStatusCode.Pregnant
                    ageOnEffectiveDate = trueeffdate
            End Select


            ' When the anchor precedes the minimum FDTU, it is moved forward by whole months and
            ' the leftover day gap is kept. If MonthDiff yields 2 for an anchor on the 10th and a
            ' minimum FDTU on the 25th two months later, the anchor becomes the 10th of that later
            ' month and 15 days are recorded.
            If minfdtu <> Nothing Then
                If ageOnEffectiveDate < minfdtu Then
                    monthdiffbetweencertbegineligibility = WIC.Common.Utilities.MonthDiff(ageOnEffectiveDate, minfdtu)
                    ageOnEffectiveDate = DateAdd(DateInterval.Month, monthdiffbetweencertbegineligibility, ageOnEffectiveDate)
                    monthAddedToCertEndDate = DateDiff(DateInterval.Day, ageOnEffectiveDate, minfdtu, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                End If
            End If
            certenddate = MemberIssuance.CertEndDate

            ' The end date is shifted by the leftover days only when the adjusted anchor and the
            ' minimum FDTU fall in different months; with a zero gap the shift changes nothing.
            If DateAndTime.Month(ageOnEffectiveDate) <> DateAndTime.Month(minfdtu) Then
                certenddate = DateAdd(DateInterval.Day, monthAddedToCertEndDate, MemberIssuance.CertEndDate)
            End If

            ' Each date is turned into a yyyyMM string with a zero-padded month, so that after
            ' CInt the values compare in calendar order; for example 202412 is less than 202501.
            Dim idate As Date = certenddate
            Dim imonth As String = idate.Month.ToString
            If imonth.Length = 1 Then
                imonth = "0" & imonth
            End If
            CompMonth = idate.Year.ToString & imonth
            printedfdtu = mPrintedFDTU
            idate = printedfdtu

            imonth = idate.Month.ToString

            If imonth.Length = 1 Then
                imonth = "0" & imonth
            End If
            PrintMonth = idate.Year.ToString & imonth
            idate = trueeffdate

            imonth = idate.Month.ToString
            If imonth.Length = 1 Then
                imonth = "0" & imonth
            End If

            month = idate.Year.ToString & imonth


            ' An empty categorical ineligibility date still produces a number here, so CatMonth
            ' never fails the CInt conversion below.
            idate = MemberIssuance.CategoricalineligibilityDate


            imonth = idate.Month.ToString

            If imonth.Length = 1 Then
                imonth = "0" & imonth
            End If
            CatMonth = idate.Year.ToString & imonth


            EffectiveNotMetOrExpired = False
            ' AndAlso binds tighter than Or, so each date is tested only when it is set, and the
            ' flag is raised if mFDTU is past any of the certification end, termination or
            ' categorical ineligibility dates.
            If MemberIssuance.CertEndDate <> Nothing AndAlso mFDTU > MemberIssuance.CertEndDate Or MemberIssuance.CertTermDate <> Nothing AndAlso mFDTU > MemberIssuance.CertTermDate Or MemberIssuance.CategoricalineligibilityDate <> Nothing AndAlso mFDTU > MemberIssuance.CategoricalineligibilityDate Then
                EffectiveNotMetOrExpired = True
            End If

            ' boundary case one month grace period for certain orgs
            If EffectiveNotMetOrExpired Or (CInt(PrintMonth) >= CInt(CompMonth) AndAlso CInt(month) < CInt(CompMonth)) Then
                cbe = False

                If Not EffectiveNotMetOrExpired Then

                    If CInt(PrintMonth) = CInt(CompMonth) Then

                        ' Because the chain also requires the Child status, only children qualify
                        ' here, and only when GetSuggestLastBenefitForChildren returns False and
                        ' the printed month differs from the categorical ineligibility month.
                        If MemberIssuance.WicStatusCode <> WIC.Common.Enums.WicStatusCode.Infant And MemberIssuance.WicStatusCode <> WIC.Common.Enums.WicStatusCode.Pregnant And (MemberIssuance.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child And Not BusinessRules.GetSuggestLastBenefitForChildren()) And CInt(PrintMonth) <> CInt(CatMonth) Then
                            cbe = True
                        End If
                    Else
                        ' The printed month is already past the certification end month, so all
                        ' benefits count as issued.
                        cbe = True
                    End If
                Else
                    cbe = True
                End If


                If cbe Then

                    ' The message and the CanAvailBenefits flag apply only to the first set; later
                    ' sets return the same reason silently.
                    If isFirstSetOfBenefits Then
                        If ShowMsgBoxes Then
                            MsgBox(mResourceManager.GetString(10472).Replace(STATEWICID, MemberIssuance.StateWicId).Replace(LASTNAME, MemberIssuance.LastName & ", ").Replace(FIRSTNAME, MemberIssuance.FirstName).Replace(NEWLINE, Chr(13) & Chr(10)), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                        Else
                            MemberIssuance.DisplayAsError = True
                            MemberIssuance.ErrorText = "Has been issued all Food Instruments for their current certification."
                        End If

                        MemberIssuance.CanAvailBenefits = False
                    End If

                    Return InvalidBenefitReason.ibrAllBenefitsAlreadyIssued
                End If
            End If

            ' Infants and children must also have a prescription valid for their age category.
            ' FirstBenefitHadWarning turns this failure into a valid-with-warning result instead
            ' of a missing-prescription one.
            If (MemberIssuance.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant Or MemberIssuance.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child) AndAlso Not HasValidAgeCategoryRelatedPrescription(MemberIssuance, mFDTU, mLDTU, ShowMsgBoxes) Then
                If MemberIssuance.FirstBenefitHadWarning Then
                    Return InvalidBenefitReason.ibrIsValidBenefitWithWarning
                Else
                    Return InvalidBenefitReason.ibrMissingFoodPrescription
                End If

            End If


            ' Sets the shared selection for the checks below; HasValidPrescription later
            ' recomputes it, possibly for a shifted window.
            mSelectedFoodPrescription = GetCurrentPrescription(MemberIssuance, mFDTU, mLDTU)

            ' Fails only when neither the infant-needs-child-package case nor the six-month fully
            ' breastfed case applies and the prescription is missing or dated after mFDTU. A date
            ' after mFDTU can come from GetCurrentPrescription's child pass, which measures
            ' against LDTU.
            If Not InfantNeedsChildPKG(MemberIssuance, mFDTU, mLDTU) AndAlso Not IsInfantFBFSixMonthOld(MemberIssuance, mFDTU) AndAlso (mSelectedFoodPrescription Is Nothing Or (Not mSelectedFoodPrescription Is Nothing AndAlso mSelectedFoodPrescription.PrescriptionDate > mFDTU)) Then
                'msgbox that has no prescriptions with rights
                If ShowMsgBoxes Then
                    MsgBox("Benefits will not be issued for participant " & MemberIssuance.StateWicId & " " & MemberIssuance.LastName & ", " & MemberIssuance.FirstName & vbCrLf & "Reason: Participant needs an effective food prescription for current certification to generate benefits for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & ". ", MsgBoxStyle.Information, ISSUECHECKSTITLE)
                Else
                    MemberIssuance.DisplayAsError = True
                    MemberIssuance.ErrorText = "Needs an effective food prescription for current certification to generate benefits for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & "."

                End If

                If MemberIssuance.FirstBenefitHadWarning Then
                    Return InvalidBenefitReason.ibrIsValidBenefitWithWarning
                Else
                    Return InvalidBenefitReason.ibrMissingFoodPrescription
                End If
            End If

            'Fully breastfed infant is not due for a set till they are 6 months old.
            If isFirstSetOfBenefits AndAlso MemberIssuance.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant AndAlso MemberIssuance.AmountBreastfeedingCode = "1" AndAlso mFDTU < DateAdd(DateInterval.Month, 9, MemberIssuance.DateOfbirth) Then

                Dim maxFutureBenefitsDaysVariance As Integer = 0
                ' Counts the days from mFDTU to the six-month birthday; this is negative once that
                ' birthday has passed, which always passes the test. For example, for a birthday
                ' of Jan 15 and mFDTU of May 1 the count is 75, so "T" allows it (75 ≤ 87) but "B"
                ' rejects it (75 > 57).
                Dim daysBeforeFutureBenefits As Integer = DateDiff(DateInterval.Day, mFDTU, DateAdd(DateInterval.Month, 6, MemberIssuance.DateOfbirth), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                Select Case MemberIssuance.IssuanceFrequency

                    Case "T"
                        maxFutureBenefitsDaysVariance = 87

                    Case "B"
                        maxFutureBenefitsDaysVariance = 57

                    Case Else
                        maxFutureBenefitsDaysVariance = BusinessRules.GetAllowFutureBenefitsWithinDays
                End Select

                If daysBeforeFutureBenefits > maxFutureBenefitsDaysVariance Then
                    If ShowMsgBoxes Then
                        MsgBox("Benefits will not be issued for participant " & MemberIssuance.StateWicId & " " & MemberIssuance.LastName & ", " & MemberIssuance.FirstName & vbCrLf & "Reason: Participant is Fully Breastfed and cannot receive benefits until they are 6 months old.", MsgBoxStyle.Information, ISSUECHECKSTITLE)
                    Else
                        MemberIssuance.DisplayAsError = True
                        MemberIssuance.ErrorText = "Fully breastfed and cannot receive benefits until they are 6 months old."
                    End If
                    Return InvalidBenefitReason.ibrFBF6monthOldNotDueBenefitsYet
                End If
            End If

            ' Tested against the printed FDTU rather than mFDTU. Only the message-box branch sets
            ' the flag that asks for the formula notice for the mother.
            If MemberIssuance.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding AndAlso IsFDTUAfterInfSixMonthBdayEndMonthPlusWithGreaterThanMaxFormula(MemberIssuance.StateWicId, mPrintedFDTU) Then

                If ShowMsgBoxes Then
                    MsgBox("Benefits for " & mFDTU.ToString("MM/dd/yyyy") & " and after will not be issued for participant " & MemberIssuance.StateWicId & " " & MemberIssuance.LastName & ", " & MemberIssuance.FirstName & vbCrLf & "Reason: Participant is breastfeeding and cannot receive benefits because her infant is getting more than the maximum amount of formula.", MsgBoxStyle.Information, ISSUECHECKSTITLE)
                    mGenerateNotice4MomOfInfantReceivingMoreThanMaxAmountOfFormula = True
                Else
                    MemberIssuance.DisplayAsError = True
                    MemberIssuance.ErrorText = "Breastfeeding and cannot receive benefits for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & " because her infant is getting more than the maximum amount of formula."
                End If

                Return InvalidBenefitReason.ibrInfantGettingMoreThanMaxFormula
            End If

            ' The blood work rule is skipped when the issuance limit is zero or when no blood work
            ' date is found.
            If BusinessRules.RequiresBWNote = True Then
                bwissuancelimit = BusinessRules.GetBWIssuanceLimit()

                If bwissuancelimit <> 0 Then

                    latestbwdate = GetBloodWorkDate(MemberIssuance.StateWicId)
                    bwdueDate = Nothing

                    If latestbwdate <> Nothing Then
                        ' The due date is the latest blood work plus the limit in months; for
                        ' example, blood work on Feb 10 with a limit of 6 is due Aug 10, and an
                        ' mFDTU of Aug 11 fails.
                        bwdueDate = latestbwdate.AddMonths(bwissuancelimit)
                    End If

                    If latestbwdate <> Nothing AndAlso mFDTU > bwdueDate Then

                        If ShowMsgBoxes Then

                            MsgBox("Benefits will not be issued for participant " & MemberIssuance.StateWicId & " " & MemberIssuance.LastName & ", " & MemberIssuance.FirstName & vbCrLf & "Reason: Participant needs BloodWork for current certification to generate benefits for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & ". ", MsgBoxStyle.Information, ISSUECHECKSTITLE)

                        Else
                            MemberIssuance.DisplayAsError = True
                            MemberIssuance.ErrorText = "Needs BloodWork for current certification to generate benefits for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & "."
                        End If

                        Return InvalidBenefitReason.ibrBloodWorkRequired
                    End If

                End If

            End If

            ' A True result means a special prescription has ended. Nothing here shows a message
            ' for it, so any message comes from CheckRXEndDate.
            If CheckRXEndDate(MemberIssuance, mFDTU, mLDTU, ShowMsgBoxes) Then
                Return InvalidBenefitReason.ibrSpecialRXExpired

            End If

            ' HasValidPrescription sets mErrMsgSent only when the food item check failed. The
            ' generic message is therefore shown only when no prescription was found at all, which
            ' avoids a second message.
            If Not HasValidPrescription(MemberIssuance, mFDTU, mLDTU, mPrintedFDTU, ShowMsgBoxes) Then
                'msgbox that has no prescriptions with rights
                If Not mErrMsgSent Then
                    If ShowMsgBoxes Then
                        MsgBox("Benefits will not be issued for participant " & MemberIssuance.StateWicId & " " & MemberIssuance.LastName & ", " & MemberIssuance.FirstName & vbCrLf & "Reason: Participant needs an effective food prescription for current certification to generate benefit set for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & ". ", MsgBoxStyle.Information, ISSUECHECKSTITLE)
                    Else
                        MemberIssuance.DisplayAsError = True
                        MemberIssuance.ErrorText = "Needs an effective food prescription for current certification to generate benefits for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & "."

                    End If

                End If

                Return InvalidBenefitReason.ibrMissingFoodPrescription
            End If

            ' The infant-to-child case still allows issuance, but it is reported with a warning
            ' and a message.
            If CheckInfantToChild(MemberIssuance, mFDTU, mLDTU) Then
                If ShowMsgBoxes Then
                    MsgBox(mResourceManager.GetString(10475).Replace(STATEWICID, MemberIssuance.StateWicId).Replace(LASTNAME, MemberIssuance.LastName & ", ").Replace(FIRSTNAME, MemberIssuance.FirstName).Replace(NEWLINE, Chr(13) & Chr(10)), MsgBoxStyle.Information, ISSUECHECKSTITLE)
                Else
                    MemberIssuance.DisplayAsError = True
                    MemberIssuance.ErrorText = "A child food package was not found. An infant food prescription will be used instead to generate benefits for " & mFDTU.ToString("MM/dd/yyyy") & "-" & mLDTU.ToString("MM/dd/yyyy") & "."


                End If

                Return InvalidBenefitReason.ibrIsValidBenefitWithWarning
            End If


            Return InvalidBenefitReason.ibrIsValidBenefit
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Clears mErrMsgSent first so that a flag left by an earlier member cannot suppress this
    ''' member's message. The FDTU and LDTU adjustments are local to this call because both are
    ''' passed ByVal.
    ''' </summary>
    Private Function HasValidPrescription(ByVal MemberIssuance As MemberIssuance, ByVal FDTU As Date, ByVal LDTU As Date, ByVal printedfdtu As Date, Optional ByVal ShowMsgBoxes As Boolean = True) As Boolean

        mErrMsgSent = False

        If IsInfantFBFSixMonthOld(MemberIssuance, FDTU) Then
            'adjust fdtu and ldtu
            FDTU = DateAdd(DateInterval.Month, 6, MemberIssuance.DateOfbirth)
            ' LDTU becomes one day before the same day of the next month, capped at the end of
            ' that next month. For a start of Jan 31 in a non-leap year, DateSerial rolls over to
            ' Mar 3, less one day gives Mar 2, and the cap, day 0 of March, gives Feb 28.
            LDTU = DateSerial(Year(FDTU), Month(FDTU) + 1, FDTU.Day).AddDays(-1)
            If LDTU > DateSerial(Year(FDTU), Month(FDTU) + 2, 0) Then LDTU = DateSerial(Year(FDTU), Month(FDTU) + 2, 0)
        End If
        ' Overwrites the prescription chosen earlier in IsValidBenefitsPeriod with one matched to
        ' the possibly shifted window.
        mSelectedFoodPrescription = GetCurrentPrescription(MemberIssuance, FDTU, LDTU)

        If Not mSelectedFoodPrescription Is Nothing Then
            ' A True result means the items failed the active or expiry check; that check receives
            ' the adjusted window.
            If CheckFoodItemsActiveAndExpired(mSelectedFoodPrescription, MemberIssuance, printedfdtu, FDTU, LDTU, ShowMsgBoxes) Then
                mErrMsgSent = True
                'msgbox that has no prescriptions with rights
                Return False
            End If


            Return True
        Else
            'msgbox that has no prescriptions with rights
            Return False
        End If


    End Function
    ''' <summary>
    ''' Returns False at the first prescription item whose food item is inactive. A prescription
    ''' with no items returns True.
    ''' </summary>
    Private Function HasValidFoodItems(ByVal SelectedFoodPrescription As FoodPrescription, ByVal LDTU As Date) As Boolean

        Dim foodItem As New FoodItem
        Dim j As Integer
        Dim foodItems As New FoodItems
        Dim foodPrescriptionItem As New FoodPrescriptionItem

        Try
            For j = 0 To SelectedFoodPrescription.FoodPrescriptionItems.Count - 1
                foodPrescriptionItem = SelectedFoodPrescription.FoodPrescriptionItems(j)
                foodItem = mFoodInfo.GetFoodItem(foodPrescriptionItem.FoodItemId)

                If Not foodItem.IsActive Then
                    Return False
                End If
            Next

            Return True
        Catch ex As Exception
            Throw
        End Try

    End Function
    ''' <summary>
    ''' Keeps prescriptions whose PrescriptionDate lies in the window; both ends are inclusive.
    ''' </summary>
    Private Function GetValidFoodPrescriptions(ByVal foodPrescriptions As FoodPrescriptions, ByVal effectiveDate As Date, ByVal enddate As Date) As FoodPrescriptions
        Dim filters As New Filters
        Dim validFoodPrescriptions As FoodPrescriptions


        filters.Add(New Filter("PrescriptionDate", OperatorType.GreaterThanOrEqual, effectiveDate), ComparerType.And)
        filters.Add(New Filter("PrescriptionDate", OperatorType.LessThanOrEqual, enddate), ComparerType.And)
        validFoodPrescriptions = foodPrescriptions.Search(filters)

        Return validFoodPrescriptions
    End Function


    ''' <summary>
    ''' Returns Nothing when no prescription matches. Otherwise it returns the nearest prescription
    ''' of the member's status dated on or before FDTU, or, when the period crosses the first
    ''' birthday, a child prescription dated on or before LDTU.
    ''' </summary>
    Public Function GetCurrentPrescription(ByVal MemberIssuance As MemberIssuance, ByVal FDTU As Date, ByVal LDTU As Date) As FoodPrescription
        Try
            Dim daydiff As Integer
            Dim i As Integer
            Dim count As Integer
            Dim selected As Integer
            Dim abs As Integer
            Dim SelectedFoodPrescription As FoodPrescription

            Dim validfoodPrescriptions As FoodPrescriptions
            Dim certday As Date
            Dim tempDate As Date
            Dim tempDate2 As Date
            Dim wicstatusoninfantdol As String
            Dim wicstatusonldtu As String
            Dim certexists As Boolean
            Dim filters As Filters
            Dim Certs As Certifications

            ' The window runs from the certification start through LDTU.
            validfoodPrescriptions = GetValidFoodPrescriptions(MemberIssuance.FoodPrescriptions, MemberIssuance.CertStartDate, LDTU)

            ' The fallback uses the first certification returned that starts at least one day
            ' after the true effective date and ends within one year of that day. For example, an
            ' effective date of Mar 1 gives a window from Mar 2 to Mar 2 of the following year.
            If validfoodPrescriptions.Count = 0 Then 'no valid food prescriptions found look for certs with now matching prescriptions
                tempDate2 = DateAdd(DateInterval.Day, 1, MemberIssuance.GetTrueCertEffectiveDate())
                certday = DateAdd(DateInterval.Year, 1, tempDate2)

                filters = New Filters
                filters.Add(New Filter("StartDate", OperatorType.GreaterThanOrEqual, tempDate2), ComparerType.And)
                filters.Add(New Filter("EndDate", OperatorType.LessThanOrEqual, certday), ComparerType.And)
                Certs = MemberIssuance.Certifications.Search(filters)

                If Certs.Count > 0 Then
                    validfoodPrescriptions = GetValidFoodPrescriptions(MemberIssuance.FoodPrescriptions, Certs(0).StartDate, Certs(0).EndDate)
                End If
            End If

            If validfoodPrescriptions.Count > 0 Then

                ' Periods that began in the past are measured from today; the change stays inside
                ' this call because FDTU is passed ByVal.
                If (FDTU < Today) Then FDTU = Today

                certexists = False
                'Look for prescription based on the part that is not infant 
                'This means that if the fdtu is on the day of the dol, the code should select the prescription for the part that is not the infant part
                'On the dol, infant part does not exist, therefore the only part that can be evaluated is the new wic status part (child, or breastfeeding, non breastfeeding) 
                wicstatusoninfantdol = GetWicStatusAsOfDate(MemberIssuance.WicStatusCode, MemberIssuance.DateOfbirth, FDTU)

                ' Keeps the matching-status prescription dated on or before FDTU with the smallest
                ' day gap. The first eligible gap seeds abs, and because ties use <=, the later
                ' one wins; for gaps of 10, 3 and 3, the third is chosen.
                For i = 0 To validfoodPrescriptions.Count - 1
                    SelectedFoodPrescription = validfoodPrescriptions(i)

                    If SelectedFoodPrescription.WicStatusCode = wicstatusoninfantdol Then

                        tempDate = SelectedFoodPrescription.PrescriptionDate

                        daydiff = DateDiff(DateInterval.Day, tempDate, FDTU, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        If daydiff >= 0 Then
                            count += 1
                            If count = 1 Then
                                abs = daydiff
                            End If
                            If daydiff <= abs Then
                                certexists = True
                                abs = daydiff
                                selected = i
                            End If
                        End If
                    End If
                Next


                'Look for prescription based on the part that would represent the child wic status (child, or breastfeeding, or non breastfeeding) but not yet part of the participant
                If wicstatusoninfantdol = WIC.Common.Enums.WicStatusCode.Infant Then

                    wicstatusonldtu = GetWicStatusAsOfDate(MemberIssuance.WicStatusCode, MemberIssuance.DateOfbirth, LDTU)

                    If wicstatusonldtu = WIC.Common.Enums.WicStatusCode.Child Then

                        ' No gap comparison is made here, so the last child prescription in list
                        ' order dated on or before LDTU replaces any infant selection.
                        For i = 0 To validfoodPrescriptions.Count - 1
                            SelectedFoodPrescription = validfoodPrescriptions(i)

                            If SelectedFoodPrescription.WicStatusCode = wicstatusonldtu Then

                                tempDate = SelectedFoodPrescription.PrescriptionDate

                                daydiff = DateDiff(DateInterval.Day, tempDate, LDTU, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                                If daydiff >= 0 Then
                                    certexists = True
                                    selected = i

                                End If
                            End If
                        Next
                    End If
                End If

            End If

            ' certexists is set only when a loop found a match, so selected is never used unset.
            If certexists Then
                Return validfoodPrescriptions(selected)
            End If


            Return Nothing
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Only the infant status can change: more than 365 days from birth returns Child, so day 365
    ''' is still Infant and day 366 is Child. Every other status is returned as passed in.
    ''' </summary>
    Public Shared Function GetWicStatusAsOfDate(ByVal wicStatus As String, ByVal dateOfBirth As Date, ByVal prescriptionDate As Date) As String
        Dim dayPrescDay As Integer

        Try
            Select Case wicStatus
                Case WIC.Common.Enums.WicStatusCode.Infant

                    dayPrescDay = DateDiff(DateInterval.Day, dateOfBirth, prescriptionDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                    If dayPrescDay > 365 Then
                        Return WIC.Common.Enums.WicStatusCode.Child
                    Else
                        Return WIC.Common.Enums.WicStatusCode.Infant
                    End If

                Case Else

                    Return wicStatus
            End Select
        Catch ex As Exception
            Throw
        End Try
    End Function

#End Region

End Class
