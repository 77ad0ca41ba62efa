#Region " Class Details "

' Name:                 Check process
' Type:                 Class
' Purpose:              This class contains methods for the check process for the different modules in WIC.
' Primary Server Object Dependencies: clsBusinessRules, FoodInstruments, Participant, DataMember (mainly) Household
' Other Server Object  Dependencies:  WICPrint, clsBPDSBase
'
#End Region

#Region " Imports Directives "

Imports WIC.BusinessRules
Imports BusinessObjects = DRALENIA.BPDS.BusinessObjects
Imports WIC.Participant
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Common.Constants
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.Calendar
Imports WIC.BusinessObjects.Enums
Imports DRALENIA.BPDS.DataAccess
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents

#End Region

Partial Public Class CheckProcess

#Region " Enums "

    Public Enum AgeTypeEnum
        atYear
        atMonth
        atDays
    End Enum

    Public Enum SetType
        stCompliance
        stAdditional
        stReplace
    End Enum

    Public Enum InvalidBenefitReason
        ibrIsValidBenefit
        ibrMissingFoodPrescription
        ibrAllBenefitsAlreadyIssued
        ibrFBF6monthOldNotDueBenefitsYet
        ibrPastDuePregnancy
        ibrFDTUAfterBaseFDTU
        ibrSpecialRXExpired
        ibrInfantGettingMoreThanMaxFormula
        ibrExpiredFoodPrescription
        ibrDuplicateBenefitDates
        ibrIsValidBenefitWithWarning
        ibrBloodWorkRequired
        BenefitsExist = ibrAllBenefitsAlreadyIssued
    End Enum

    Public Enum IssuanceTypeEnum
        Checks
        Vouchers
        DirectDistribution
        EBT
        ' Dairy-only issuance: check quantities keep their column position (see CheckDocument).
        eDairy
        PreviousEbtCards = EBT
        EBT_CVV = EBT
    End Enum

#End Region

#Region " Vars "

#End Region

    ''' <summary>
    ''' Void the current issued items which are not in QUALATIA
    ''' </summary>
    ''' <param name="dtscriptItems"></param>
    ''' <param name="householdId"> </param>
    ''' <remarks></remarks>
    Public Function VoidCurrentFIItemsNotInQUALATIA(ByVal dtScriptItems As DataTable, ByVal householdId As String) As EBTIssuanceReturnCode
        'Variable Declaration
        Const strVoidReasonCode As String = "A"
        Dim strUserName As String
        Dim _item As FoodInstrument
        Dim i As Integer
        Dim strResult As String

        ' An exception on any row ends the loop and returns GeneralError. Voids already sent
        ' for earlier rows stay sent, as nothing here reverses them.
        Try
            'assign vars
            strUserName = CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name

            'code the void of current fis + set obj
            For i = 0 To dtScriptItems.Rows.Count - 1
                ' Ids with no stored FI are skipped without error.
                _item = ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodInstrumentByID(CType(dtScriptItems.Rows(i)("FoodInstrumentId"), String))
                If Not _item Is Nothing Then
                    ' only void if the fi exists and also not voided.. ( Resolve pending void is handled individually) for individual we do referenceid check so that it removes any other fis which didn't return data properly
                    If _item.VoidedDate = Nothing Then
                        ' VoidedDate equal to Nothing means the default Date, so only items
                        ' not yet voided are sent a void.
                        strResult = ServiceAgents.ServiceInstance.FoodInstrumentServices.VoidFoodInstrumentEbt(CType(dtScriptItems.Rows(i)("FoodInstrumentId"), String), Date.Now, strVoidReasonCode, strUserName)
                    End If
                End If
            Next

            'yeah success
            Return EBTIssuanceReturnCode.Success

        Catch ex As Exception
            'schnappen, vroagen
            Return EBTIssuanceReturnCode.GeneralError
        End Try
    End Function

    ''' <summary>
    ''' This method will return a true or false
        ''' True means push forward the void  issue new benefits
    ''' </summary>
    ''' <param name="mParticipant"></param>
    ''' <remarks></remarks>
    Public Function VerifyPendingVoidProcessed(ByVal mParticipant As Participant.Participant) As EBTIssuanceReturnCode
        Try
            Dim strOldhousehold As String = String.Empty
            Dim oldHouseholdId As String = String.Empty
            Dim dsCurrentPurchases As New DataSet
            Dim currentPurchasesView As New DataView
            Dim NewItemsData As New dsQUALATIAScriptItem
            Dim OldItemsData As New dsQUALATIAScriptItem
            Dim retCode As EBTIssuanceReturnCode
            Dim Noitenb As Double
            Dim havePendingVoid As Boolean = False
            Dim success As Boolean
            Dim strvalues As String
            Dim objTranslator As New DRALENIA.BPDS.DataAccess.Translator

            strvalues = ""
            ' set up old household obj to porcess pending void adjustments
            strvalues = ServiceAgents.ServiceInstance.ParticipantServices().GetEbtPendingHouseholdsByHouseholdId(mParticipant.Household.HouseholdId, mParticipant.StateWicId)
            ' An empty reply leaves strOldhousehold empty, which skips the old-household
            ' lookup below.
            If strvalues.Length <> 0 Then
                objTranslator.fromXML(strvalues, strOldhousehold)

            End If
            ' Defaults to the current household and is replaced only when a pending old
            ' household is found.
            oldHouseholdId = mParticipant.Household.HouseholdId
            If Not IsNothing(strOldhousehold) AndAlso strOldhousehold.Trim <> "" Then
                strvalues = ServiceAgents.ServiceInstance.ParticipantServices().GetOldHouseholdId(strOldhousehold)
                objTranslator.fromXML(strvalues, oldHouseholdId)
            End If

            success = ServiceAgents.ServiceInstance.ParticipantServices().ResolveEBTPendingVoid(oldHouseholdId, _
                                                                     strOldhousehold, _
                                                                     mUsrClinicID, _
                                                                     mUsrAgencyID)

            ' When the service reports the pending void resolved, no void is sent and issuance
            ' may go ahead.
            If success = True Then
                ' ebtprocessing should continue
                Return EBTIssuanceReturnCode.Success
            End If

            ' this block will check for pending voids which is stored in fipending void,movedto attice fi and fi table also got the repling ids
            dsCurrentPurchases = ServiceAgents.ServiceInstance.ParticipantServices().GetEbtPendingFoodInstrumentItemDetails(oldHouseholdId, Constants.BenefitCategoryCodes.Food)
            ' Only the first table of the returned data set is read.
            currentPurchasesView = dsCurrentPurchases.Tables(0).DefaultView

            For Each row As DataRowView In currentPurchasesView
                ' set the scriptitem row for the new or if it is an aggregate set fis on qualatia
                Dim newItemsDataRow As dsQUALATIAScriptItem.ScriptItemsRow

                ' Rows with set id 0 go to the new script items and all others to the old
                ' items, matching the two lists SendEBTVoid takes.
                If row("FoodInstrumentSetId") = 0 Then
                    newItemsDataRow = NewItemsData.ScriptItems.NewScriptItemsRow
                Else
                    newItemsDataRow = OldItemsData.ScriptItems.NewScriptItemsRow
                End If

                ' populate the row with values from db if it doesnt have fisId then it would have been aggregated and fed to qualatia bec all the fis on qualatia are with same fisid
                newItemsDataRow.IssuanceNumber = CType(row("EbtIssuanceNbr"), String)
                newItemsDataRow.Category = CType(row("FoodCategoryCd"), String)
                newItemsDataRow.Sub_Cat = CType(row("FoodSubCategoryCd"), String)
                Noitenb = CType(row("ItemQuantity"), Double)
                ' Category 19 quantities are held scaled by 100, so 250 becomes 2.5 before
                ' packing.
                If newItemsDataRow.Category = "19" Then
                    Noitenb = Noitenb / 100
                End If


                ' In the picture "999V99" the V marks an implied decimal point: three whole
                ' digits and two decimals, so values run up to 999.99.
                newItemsDataRow.Quantity = ConvertDoubleToPackedDecimal(Noitenb, "999V99")
                newItemsDataRow.DistributionItemId = CType(row("DistributionItemId"), String)
                newItemsDataRow.FoodInstrumentId = CType(row("FoodInstrumentId"), String)

                If row("FoodInstrumentSetId") = 0 Then
                    ' populate the scriptitem row with fis set id 0
                    newItemsDataRow.FoodInstrumentSetId = CType(0, String)
                    NewItemsData.ScriptItems.AddScriptItemsRow(newItemsDataRow)
                Else
                    newItemsDataRow.FoodInstrumentSetId = CType(row("FoodInstrumentSetId"), String)
                    OldItemsData.ScriptItems.AddScriptItemsRow(newItemsDataRow)
                End If
            Next
            ' code to void the fis if found any pending void fis
            retCode = SendEBTVoid(mParticipant.Member.ClinicId, _
                                      oldHouseholdId, _
                                      NewItemsData, _
                                      OldItemsData, _
                                      mParticipant.StateWicId, _
                                      strOldhousehold, _
                                      False, _
                                      False, _
                                      TipiConstants.Pending_Void_Indicator_Input_Type.QUALATIA_Script_Items_As_Old_Items, _
                                      False)
            ' Any other return code falls through to End Function, which returns the zero
            ' value of EBTIssuanceReturnCode.
            Select Case retCode
                Case EBTIssuanceReturnCode.NotConnected
                    Return EBTIssuanceReturnCode.NotConnected

                Case EBTIssuanceReturnCode.DataError
                    MsgBox("A data error was encountered with the following details:" & vbCrLf & vbCrLf & QualatiaErrorCode, MsgBoxStyle.OkOnly, "Resolve Pending Void Error")
                    Return EBTIssuanceReturnCode.DataError
                Case EBTIssuanceReturnCode.Success
                    Return EBTIssuanceReturnCode.Success
            End Select

        Catch ex As Exception
            'schnappen, vroagen
            Throw
        End Try

    End Function

    ''' <summary>
    ''' This method gets the user's household/member/fi info.
    ''' </summary>
    ''' <param name="mParticipant"></param>
    ''' <remarks></remarks>
    Public Function GetOldHouseholdRecord(ByVal mParticipant As Participant.Participant) As Household
        Try
            Dim objTranslator As New Translator
            Dim oldhouseholdId As String = ""

            Dim strtempData As String = ""
            Dim resulthousehold As Household = New Household

            'Get all the data of the current caseload participant

            strtempData = ServiceAgents.ServiceInstance.ParticipantServices().GetOldHouseholdId(CStr(mParticipant.GsChangeHouseholdId.HouseholdChangeEbtId))
            objTranslator.fromXML(strtempData, oldhouseholdId)

            If oldhouseholdId.Trim.Length > 0 Then
                strtempData = ServiceAgents.ServiceInstance.ParticipantServices().GetHousehold(oldhouseholdId)
                objTranslator.fromXML(strtempData, CType(resulthousehold, Object))

            End If
            ' Never returns Nothing. When no old household id is found, the caller gets a new,
            ' empty Household.
            Return resulthousehold
        Catch ex As Exception
            Throw
        End Try
    End Function


#Region " GA Processes "

    ''' <summary>
    ''' This function will take all the GA information and other information and issue the GA checks needed for this household.
    ''' </summary>
    ''' <param name="ComplianceBuy">The compliance buy</param>
    ''' <param name="FISet">The prescription to buy in GA</param>
    ''' <param name="NumberOfMonths">The number of months to issue GA for</param>
    ''' <param name="NumberOfCopies">The number of copies of the GA to print</param>
    ''' <remarks></remarks>
    Public Function PrintComplianceBuyChecks(ByVal ComplianceBuy As Vendor.ComplianceBuy, ByVal FISet As FoodInstrumentSet, ByVal NumberOfMonths As Integer, ByVal NumberOfCopies As Integer) As FoodInstrumentIssuanceList
        ' DECLARE VARS
        Dim _thisIssuance As FoodInstrumentIssuance = Nothing
        Dim _issuances As FoodInstrumentIssuanceList
        Dim _thisFoodInstrumentSet As FoodInstrumentSet
        Dim objTranslator As DRALENIA.BPDS.DataAccess.Translator

        Try
            Dim _complianceBuyXML As String = Nothing
            Dim _FINumber As Integer = 0
            Dim _currentCheck As Integer
            Dim _currentMonth As Integer
            objTranslator = New DRALENIA.BPDS.DataAccess.Translator
            _issuances = New FoodInstrumentIssuanceList

            ' SET MINIMUM AND MAXIMUM VARS
            mFDTU = ComplianceBuy.FirstDateToUse
            ' mFDTU keeps the starting first-use date because the month loop overwrites
            ' ComplianceBuy.FirstDateToUse, and month 1 of every copy restarts from it.
            ' ComplianceBuy is left holding the last month's dates when this method ends.
            mLDTU = ComplianceBuy.LastDateToUse

            ' LOOP THROUGH NUMBER OF COPIES THAT ARE BEING PRINTED
            For _currentCheck = 1 To NumberOfCopies

                ' CREATE THE ISSUANCE
                _thisIssuance = New FoodInstrumentIssuance
                _thisIssuance.IsComplianceBuy = True
                _thisIssuance.FoodInstrumentSets = New FoodInstrumentSets
                _thisIssuance.FirstName = ComplianceBuy.FirstName
                _thisIssuance.LastName = ComplianceBuy.LastName
                _thisIssuance.MI = ComplianceBuy.MI

                ' LOOP THROUGH NUMBER OF MONTHS BEING PRINTED
                For _currentMonth = 1 To NumberOfMonths

                    ' CREATE THE FOOD INSTRUMENT SET
                    _thisFoodInstrumentSet = DirectCast(FISet.Copy(), FoodInstrumentSet)

                    ' ADD THE FIRST USE DATE AND THE LAST USE DATE IF THEY ARENT PAST DUE
                    If _currentMonth > 1 Then
                        ' Each month is one AddMonths step from the previous month's date, so
                        ' a clamped day stays clamped. A start on the 31st of January gives
                        ' the 28th or 29th of February, then the 28th or 29th of March.
                        ComplianceBuy.FirstDateToUse = CDate(ComplianceBuy.FirstDateToUse.AddMonths(1))
                    Else 'count of month is 1
                        ComplianceBuy.FirstDateToUse = mFDTU
                    End If

                    If LocalCache.BusinessRules.GetBenefitsStartOnFirstDayOfMonth() Then
                        ' With benefits starting on the first of the month, a February 1 start
                        ' gets a last date of March 2 in a year not divisible by 4 and March 1
                        ' in a year that is. Every other month ends the day before the same
                        ' day next month, for example March 1 to March 31.
                        If Month(ComplianceBuy.FirstDateToUse) = 2 Then
                            If Year(ComplianceBuy.FirstDateToUse) Mod 4 <> 0 Then
                                ComplianceBuy.LastDateToUse = CDate(ComplianceBuy.FirstDateToUse.AddMonths(1).AddDays(+1))
                            Else
                                ComplianceBuy.LastDateToUse = CDate(ComplianceBuy.FirstDateToUse.AddMonths(1))
                            End If
                        Else
                            ComplianceBuy.LastDateToUse = CDate(ComplianceBuy.FirstDateToUse.AddMonths(1).AddDays(-1))
                        End If
                    Else
                        ComplianceBuy.LastDateToUse = CDate(ComplianceBuy.FirstDateToUse.AddMonths(1).AddDays(-1))
                    End If

                    'Save the Compliance Buy                   

                    objTranslator.toXML(ComplianceBuy, _complianceBuyXML)
                    ' The same ComplianceBuy is saved once per month with that month's dates,
                    ' and each month's set keeps the ID returned by its own save.
                    _thisFoodInstrumentSet.ComplianceBuyID = ServiceAgents.ServiceInstance.VendorServices.SaveOnlyComplianceBuy(_complianceBuyXML)

                    ' SET FI SET VALUES
                    _thisFoodInstrumentSet.FirstUseDate = ComplianceBuy.FirstDateToUse
                    _thisFoodInstrumentSet.LastUseDate = ComplianceBuy.LastDateToUse
                    _thisFoodInstrumentSet.PrintedFDTU = ComplianceBuy.FirstDateToUse

                    'SET _FINumber to reflect current number of baby food checks being printed
                    _FINumber += _thisFoodInstrumentSet.FoodInstruments.Count

                    'ADD THE FI SET TO THE FISET LIST
                    _thisIssuance.FoodInstrumentSets.Add(_thisFoodInstrumentSet)

                Next

                ' ADD STUFF TO QUEUED FOOD INSTRUMENTS IF THERE WAS MORE THAN 1 FI SET PRINTED
                If _currentCheck < NumberOfCopies Then
                    _issuances.Add(_thisIssuance)
                End If

            Next

            ' INITIALIZE ISSUANCE IF IT WAS NOTHING
            If IsNothing(_thisIssuance) Then

                ' CREATE THE ISSUANCE
                _thisIssuance = New FoodInstrumentIssuance
                _thisIssuance.IsComplianceBuy = True
                _thisIssuance.FoodInstrumentSets = New FoodInstrumentSets

            End If

            ' FILL OUT EXTRA SPOTS THAT WERE NOT USED
            Do Until _FINumber Mod 3 = 0

                ' CREATE FI FOR FI SET
                Dim _currentFI As New FoodInstrument
                ' A padding FI carries only its delivery system type.
                _currentFI.DeliverySystemType = GetIssuanceTypeCode()
                _thisIssuance.FoodInstrumentSets(_thisIssuance.FoodInstrumentSets.Count - 1).FoodInstruments.Add(_currentFI)

                ' INCREMENT FINUMBER
                _FINumber += 1

            Loop

            ' ADD TO QUEUEDFOODINSTRUMENTS
            _issuances.Add(_thisIssuance)

            ' CHECK TO SEE IF PRINTING OR EBTING
            ' IF EBTING
            If mIssuanceType <> IssuanceTypeEnum.EBT Then
                '' SAVE FOOD INSTRUMENTS
                _issuances = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(_issuances, False)
                PrepareForPrint(_issuances)

                'Print the Food Instruments
                PrintFoodInstruments(False)
                Return Nothing
            Else
                Return _issuances
            End If

        Catch ex As Exception
            'schnappen, vraagen
            Throw ex

        Finally
            'SET ALL OBJECTS TO NOTHING WHICH WERE CREATED IN THIS SUB
            objTranslator = Nothing
            ' The Return value is captured before this Finally block runs, so clearing
            ' _issuances here does not change what the caller receives.
            _issuances = Nothing
            _thisIssuance = Nothing
        End Try
    End Function

#End Region

#Region "  BAby Food "

    ''' <summary>
    ''' this mehod will return a players caloading results after performing the checks.
    ''' Currently this method is used to get any errors the user should see after we have done the baby food processing.
    ''' </summary>
    ''' <param name="Item"></param>
    ''' <returns>errors</returns>
    ''' <remarks></remarks>
    Public Function ProcessChecksForOnsiteHouseholdsGetErrorsOnly(ByVal Item As OnSiteListItem) As String
        Try
            Dim memberList As MemberIssuanceList = GetMembersInfos(Item.HouseholdId)
            'List of members who need to be issued benefits
            memberList = GetQualifiedMembers(memberList, False, False)
            If memberList.Count > 0 Then
                'determine the benifits for all members
                DetermineBenefits(memberList, Nothing, True, False)

                'Get a list of food instruments to distribute to Household
                Dim issuancelist As FoodInstrumentIssuanceList = DistributeFoodInstrumentsForHousehold(memberList, True)
                If issuancelist.Count > 0 Then
                    'do nothing
                End If
            End If
            ' Runs even when no member qualified. The first member whose StateWicId matches
            ' supplies the error text, and "Not Found" comes back when none does, so callers
            ' must tell that string apart from real error text.
            For Each memberissuance As MemberIssuance In memberList
                If memberissuance.StateWicId = Item.StateWicId Then
                    Return memberissuance.ErrorText
                End If
            Next
            ' If we got to here we didnt find the call thus me calling this method is incorrect
            Return "Not Found"

        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

End Class

''' <summary>
''' This class is used to adjust the wicstatuscode and AgeCatgeory to the effective date (not necessarily to the current date).
''' The logic was moved from clsBusinessRules.vb clsAdjustParticipantStatsToDate class.
''' </summary>
''' <remarks></remarks>
Public Class clsAdjustParticipantStatsToDate

#Region " Vars "
    Private mAgeCategoryIdAdjusted As String
    Private mWicStatusCodeAdjusted As String
    Private mMinAgeAdjusted As Integer
    Private mAgeCatDescAdjusted As String
    Private mIsInfant6to12 As Boolean = False

#End Region

#Region " Properties "

    Public ReadOnly Property AgeCategoryIdAdjusted() As String
        Get
            Return mAgeCategoryIdAdjusted
        End Get
    End Property

    Public ReadOnly Property WicStatusCodeAdjusted() As String
        Get
            Return mWicStatusCodeAdjusted
        End Get
    End Property

    Public ReadOnly Property MinAgeAdjusted() As Integer
        Get
            Return mMinAgeAdjusted
        End Get
    End Property

    Public ReadOnly Property AgeCatDescAdjusted() As String
        Get
            Return mAgeCatDescAdjusted
        End Get
    End Property

    Public ReadOnly Property IsInfant6to12() As Boolean
        Get
            Return mIsInfant6to12
        End Get
    End Property

#End Region

#Region " Contructor "

    ''' <summary>
    ''' All adjustment happens in the constructor, so constructing can throw for a five-year-old
    ''' whose target date is past the ineligibility date. The properties are fixed afterwards.
    ''' </summary>
    Public Sub New(ByVal participant As WIC.Participant.Participant, ByVal targetDate As Date)
        'adjust the wicstatuscode/agecategory to the targetDate
        AdjustInputsToTargetDate(targetDate, participant.Member.WicStatusCode, participant.Member.DateOfBirth)
    End Sub

    Public Sub New(ByVal wicStatusCode As String, ByVal dob As Date, ByVal targetDate As Date)
        'adjust the wicstatuscode/agecategory to the targetDate
        AdjustInputsToTargetDate(targetDate, wicStatusCode, dob)
    End Sub


#End Region


#Region " Methods "

    'adjust the wicstatuscode/agecategory to the target date
    Private Sub AdjustInputsToTargetDate(ByVal startDate As Date, ByVal wicStatusCode As String, ByVal dateOfBirth As Date)
        Dim cat As New AgeCategory()
        Dim memberAge As Age
        Dim ageInYears As Integer
        ' Computed from the original status and date of birth, before any infant-to-child
        ' switch below.
        Dim categoricalEligEndDate As Date = GetCategoricalIneligibilityDate(wicStatusCode, dateOfBirth)
        Select Case wicstatusCode
            Case Is = Enums.WicStatusCode.Infant
                'Need to handle special case where infants become children at age 1
                If startDate >= dateofbirth.AddYears(1) Then
                    cat = ParticipantUtils.GetAgeCategory(Enums.WicStatusCode.Child, dateofbirth, startdate)
                Else
                    cat = ParticipantUtils.GetAgeCategory(wicStatusCode, dateofbirth, startdate)
                End If
            Case Is = Enums.WicStatusCode.Child
                cat = ParticipantUtils.GetAgeCategory(Enums.WicStatusCode.Child, dateofbirth, startdate)
            Case Else
                ' Any other status is categorized without the target date.
                cat = ParticipantUtils.GetAgeCategory(wicstatusCode, dateOfBirth)
        End Select

        'Need to determine whether the member is just starting his 5th year and will be issued his first annual benefit.
        'Determine the member's current age and ageCategory
        GetAge(dateOfBirth, StartDate, memberAge)
        ' At age 5 on the target date, a date on or before the ineligibility date uses the
        ' age-4 child category, and a later date throws. For infants and children that date is
        ' the fifth birthday, or the last day of that month when CanCertifyTillEOM is on: a
        ' birth on the 10th of March gives the 10th or the 31st of March five years later.
        ageinyears = memberAge.Years
        'handle 5th year only
        If ageInYears = 5 Then
            'since we want the ineligibility date to be the last of the month. First calculate the 5th
            'year annual date, then find the last day of its month, that will be the ineligibilty date.
            'If the effective date is less than or equal then we need to use the child categories.
            If startdate <= categoricalEligEndDate Then
                'The ageCategory for the 4th year child should be used, clsBusinessRules.clsRPStatus.GetCurrentRPStatus
                'will take care of 5 year old staying active.
                ageInYears = 4
                cat = ParticipantUtils.GetAgeCategory(Enums.WicStatusCode.Child, "Y", ageInYears)
                mAgeCategoryIdAdjusted = cat.AgeCategoryId
            Else
                'no need to issue a benefit, throw an exeption.
                Throw New Exception("The Effective date cannot be greater than the participant's categorical ineligibility date.")
            End If
        End If

        'Retrieve the AgeCategoryId, WicStatusCode, MinimumAge & AgecatDesc for current wicstatuscode
        mAgeCategoryIdAdjusted = cat.AgeCategoryId
        mWicStatusCodeAdjusted = cat.WicStatusCode
        mMinAgeAdjusted = cat.MinAge
        mAgeCatDescAdjusted = cat.Description
        mIsInfant6to12 = False

        ' Reset on every call, then set only for status "I" with a minimum age of 6 or more.
        If mWicStatusCodeAdjusted = "I" AndAlso cat.MinAge >= 6 Then
            mIsInfant6to12 = True
        End If

    End Sub

    'get the ineligibility date based on the wicstatuscode
    Private Function GetCategoricalIneligibilityDate(ByVal wicStatus As String, ByVal dateOfBirth As Date) As Date

        ' A status not listed leaves the result at Date's default, January 1 of year 1, which
        ' becomes January 31 of year 1 when end-of-month is on.
        Select Case wicStatus
            Case Enums.WicStatusCode.Infant, Enums.WicStatusCode.Child
                'All infants and children are examined here because of circumstances where a participant
                '    has been reclassified as an infant but one child food instruments were distributed.

                'a child becomes ineligible on age five
                GetCategoricalIneligibilityDate = dateOfBirth.AddYears(5)
            Case Enums.WicStatusCode.BreastFeeding
                'a breastFeeding lady becomes ineligible in her first year after birth.
                GetCategoricalIneligibilityDate = dateOfBirth.AddYears(1)
            Case Enums.WicStatusCode.NonBreastFeeding
                'a nonbreastFeeding lady becomes ineligible 6 months after birth.
                GetCategoricalIneligibilityDate = dateOfBirth.AddMonths(6)
            Case Enums.WicStatusCode.Pregnant
                'a pregnant woman becomes ineligible 42 days postPartum.
                GetCategoricalIneligibilityDate = dateOfBirth.AddDays(42)
        End Select
        If LocalCache.BusinessRules.CanCertifyTillEOM() Then
            ' Moves the date to the last day of its month, so the 10th of February in a leap
            ' year becomes the 29th.
            GetCategoricalIneligibilityDate = New Date(GetCategoricalIneligibilityDate.Year, GetCategoricalIneligibilityDate.Month, System.DateTime.DaysInMonth(GetCategoricalIneligibilityDate.Year, GetCategoricalIneligibilityDate.Month))
        End If

    End Function

#End Region

End Class
