' Reads state business rules from the StateBusinessRules reference table and turns each rule's
' VALUE text into the type a caller needs. GetBusinessRule filters a DataView on the category's
' CATEGORYID and wraps the first matching row's DESCRIPTION and VALUE in a StateBusinessRule. The
' public getters call GetBusinessRule with their category and then convert Rule.Value: with
' ConvertStringToBoolean, with CInt, by comparing it to fixed text, or by returning it as text.
' All methods are Shared and hold no state between calls. Each call creates a new
' LocalReferenceData and takes a fresh view from it.
Partial Public Class BusinessRules

#Region "Private Methods"
    ''' <summary>
    ''' Turns a rule VALUE into a flag. The input is trimmed and uppercased first, so " y "
    ''' gives True. After Y and N, the text must parse as a number: "1" or "1.0" gives True, "0"
    ''' gives False, and "2" throws the "Invalid Value" exception. A Nothing input fails at
    ''' Trim.
    ''' </summary>
    Private Shared Function ConvertStringToBoolean(ByVal flagYesNo As String) As Boolean
        ' Normalising first is what lets lowercase and padded letters match. The numeric tests
        ' below also see the same trimmed, uppercased text.
        flagYesNo = flagYesNo.Trim.ToUpper
        ' Only a single letter matches here. "YES" or "NO" fails both letter tests and goes on to
        ' CDbl.
        If flagYesNo = "Y" Then
            Return True
        ElseIf flagYesNo = "N" Then
            Return False
        ElseIf CDbl(flagYesNo) = 1 Then
            Return True
        ElseIf CDbl(flagYesNo) = 0 Then
            Return False
        Else
            ' This branch is reached only by numeric text other than 1 and 0, such as "2", "-1" or
            ' "0.5". The plain Exception names no rule, so callers see only the message.
            Throw New Exception("Invalid Value")
        End If
    End Function

    ''' <summary>
    ''' With this attribute the debugger treats the method as non-user code, so Just My Code
    ''' steps over it. Lookup errors then surface at the calling getter.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Shared Function GetBusinessRule(ByVal category As BusinessRulesTypeEnum, ByVal recordExist As Boolean, Optional ByVal StoreTableInMemoryCache As Boolean = True) As StateBusinessRule
        Dim dv As New DataView
        Try
            Dim localRef As New LocalReferenceData
            ' The caller's cache flag goes to GetDataView unchanged. The three getters that pass
            ' recordExist all pass True for it.
            dv = localRef.GetDataView(LocalReferenceData.TableEnum.StateBusinessRules, False, StoreTableInMemoryCache)
            ' The filter is built as text. For a category whose name is X, it reads CATEGORYID='X'
            ' and keeps only rows with that column value.
            dv.RowFilter = String.Format("{0}='{1}'", "CATEGORYID", GetCategoryName(category))
            ' When recordExist is False, an empty view falls through to dv(0), which throws
            ' IndexOutOfRangeException. The Catch below rethrows it, so the caller gets an
            ' exception rather than Nothing.
            If recordExist And dv.Count = 0 Then
                Return Nothing
            End If
            ' If several rows share one CATEGORYID, only the first in the view's order is
            ' used.
            Dim row As DataRowView = dv(0)
            ' DBNull.ToString() yields an empty string, so a null DESCRIPTION or VALUE arrives
            ' as "" rather than Nothing. Converting that "" later with CInt or
            ' ConvertStringToBoolean throws an InvalidCastException.
            Dim br As New StateBusinessRule(category, row("DESCRIPTION").ToString(), row("VALUE").ToString())
            Return br
        Catch ex As Exception
            ' Throw ex keeps the exception's type and message, but its stack trace now starts at
            ' this rethrow.
            Throw ex
        End Try
    End Function

#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Each getter reads one category and converts its VALUE. A failed lookup or conversion is
    ''' rethrown to the caller with no default put in its place, except for a missing row in
    ''' GetInfantBloodwork, GetCaptureTribe and UseLocalReferralReferences.
    ''' </summary>
    Public Shared Function GetDspChildrenUnder5ChecksNotEligibleMsgs() As Boolean
        ' Rule is declared outside the Try so that the Finally block can reach it. Every getter
        ' below follows the same layout.
        Dim Rule As StateBusinessRule
        Try
            ' This category's VALUE text is the only input. A blank value, or one other than Y, N,
            ' 1 or 0, throws out of ConvertStringToBoolean and is rethrown below.
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrDspChildrenUnder5ChecksNotEligibleMsgs)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            ' Clearing the local runs after the return value has been taken, so it never
            ' changes the result. The same holds in every getter below.
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetNameCharsMaxNumber() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrNameCharsMaxNumber)
            ' CInt rounds halves to even, so "2.5" gives 2 and "3.5" gives 4. Text outside the
            ' Integer range throws an OverflowException, and non-numeric text throws an
            ' InvalidCastException. The same holds for every CInt conversion below.
            Dim ret As Integer = CInt(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetEmphasizeMarkedLostStolenShecks() As Boolean
        Dim Rule As StateBusinessRule
        Try
            ' The category enum carries an OnChecksHistoryTab suffix that the function name leaves
            ' out. A search by enum name needs the full name.
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrEmphasizeMarkedLostStolenShecksOnChecksHistoryTab)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetCreateGeneralNoteWhenMailingChecks() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrCreateGeneralNoteWhenMailingChecks)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function AllowMultiScanAssign() As Boolean
        Dim Rule As StateBusinessRule
        Try
            ' The enum name btrScanAllowMultiAssign and the function name AllowMultiScanAssign
            ' differ in word order. Both refer to this one rule.
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrScanAllowMultiAssign)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetVENAIsRequired() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrVENAIsRequired)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetShowWICCatWithRiskFactors() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrShowWICCatWithRiskFactors)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetSetStartDateToDOB() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrSetStartDateToDOB)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetCPAFollowupRequireIssuanceFreqOnly() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrCPAFollowupRequireIssuanceFreqOnly)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetAutoWICCategory() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrAutoWICCategory)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetShowClinicNameInTitle() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrShowClinicNameInTitle)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetGenerateIDAlert() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrGenerateIDAlert)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetGestationDiabetesReminder() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtGestationalDiabetesReminder)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            ' This bare Throw rethrows with the original stack trace, unlike Throw ex in the other
            ' getters. A failure here still shows the frame where it began, inside GetBusinessRule
            ' or ConvertStringToBoolean.
            Throw
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetVOCTrackPrint() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrVOCTrackPrint)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetVOCAllowedCount() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.btrVOCAllowed)
            ' Value is trimmed before CInt here and in the three age getters. It is not trimmed in
            ' the VOC day counts or the other Integer getters.
            Dim ret As Integer = CInt(Rule.Value.Trim)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function ShowDuplicateParticipants() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtShowDuplicateParticipant)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    ' This business rule determines whether certification dates are labeled Effective Date or Start Date.
    ''' <summary>
    ''' Only a VALUE exactly equal to "EFFECTIV" selects the effective date. Any other text,
    ''' including "EFFECTIVE", a padded value or an empty one, gives the start date.
    ''' </summary>
    Public Shared Function CertDateType() As CertDateTypeEnum
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtCertDateInList)
            ' Rule.Value is compared as whole text, and every other value takes the Else branch.
            ' So unexpected text picks the start date instead of throwing.
            If Rule.Value = CertDateInListEffective Then
                Return CertDateTypeEnum.cdtEffectiveDate
            Else
                Return CertDateTypeEnum.cdtStartDate
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function ShowTerminationInfo() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtShowTerminationInfo)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function OnSiteGroupDisplayMode() As OnSiteDisplayModeEnum
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtOnSiteGroupDisplayMode)
            ' Only "M" and "H" are mapped, with no trimming. Any other value, such as " M" or
            ' an empty string, leaves the If without a Return. The function then ends and
            ' returns the enum's default (zero) value.
            If Rule.Value = "M" Then
                Return OnSiteDisplayModeEnum.osdmAllHouseholdMembers
            ElseIf Rule.Value = "H" Then
                Return OnSiteDisplayModeEnum.osdmOldestHouseholdMember
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the same brtStateOfficeAgency rule as GetStateOfficeAgencyID below, and both
    ''' return the same text. A change to how one reads the rule needs the same change in the
    ''' other.
    ''' </summary>
    Public Shared Function StateOfficeAgencyId() As String
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtStateOfficeAgency)
            ' ToString on the String Value returns the same text, with nothing trimmed or
            ' converted. An empty VALUE gives an empty agency id.
            Return Rule.Value.ToString
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetStateOfficeAgencyID() As String
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtStateOfficeAgency)
            ' Assigning to the function name sets the return value. It is handed back at End
            ' Function, after Finally has run.
            GetStateOfficeAgencyID = Rule.Value.ToString
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try

    End Function

    Public Shared Function StateOfficeClinicId() As String
        Dim Rule As StateBusinessRule
        Try
            ' The clinic rule is a separate category from the agency rule. Nothing here checks
            ' that this clinic belongs to the state office agency.
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtStateOfficeClinic)
            Return Rule.Value.ToString
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetMaximumChildAge() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtMaximumChildAge)
            ' The text is trimmed and then converted, so " 5 " gives 5. No lower or upper bound is
            ' applied to the age.
            Dim ret As Integer = CInt(Rule.Value.Trim)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetMinimumWomanAge() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtMinimumWomanAge)
            ' The minimum and maximum woman ages come from two independent rows. Nothing here
            ' guarantees that the minimum is not above the maximum.
            Dim ret As Integer = CInt(Rule.Value.Trim)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetMaximumWomanAge() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtMaximumWomanAge)
            Dim ret As Integer = CInt(Rule.Value.Trim)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetDaysVocValidForInfant() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtDaysVocValidForInfant)
            ' There are five VOC validity counts: infant, pregnant, child, breastfeeding and
            ' non-breastfeeding. Each reads its own category, so the counts can differ from one
            ' another.
            Dim ret As Integer = CInt(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetDaysVocValidForPregnant() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtDaysVocValidForPregnant)
            Dim ret As Integer = CInt(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetDaysVocValidForChild() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtDaysVocValidForChild)
            Dim ret As Integer = CInt(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetDaysVocValidForBreastfeeding() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtDaysVocValidForBreastfeeding)
            ' Any integer is returned as it is, zero and negative values included. Callers get no
            ' range check from these day-count getters.
            Dim ret As Integer = CInt(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetDaysVocValidForNonBreastfeeding() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtDaysVocValidForNonBreastfeeding)
            Dim ret As Integer = CInt(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetHealthNoteSortOrder() As String
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtHealthNoteSortOrder)
            ' The text is returned as stored, without trimming or validation, and the caller
            ' interprets it.
            Return Rule.Value
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try

    End Function

    Public Shared Function GetNoSubjectiveInSOAP() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtNoSubjectiveInSOAP)
            ' The five SOAP-related flags are separate rows: NoSubjective, AddEducation,
            ' AddAnalysis, AddPlan and ExcludeSubjective. Nothing here reconciles
            ' GetNoSubjectiveInSOAP with GetExcludeSubjective when the two disagree.
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetAddEducationToSOAP() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtAddEducationToSOAP)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetAddAnalysisToSOAP() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtAddAnalysisToSOAP)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetAddPlanToSOAP() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtAddPlanToSOAP)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetExcludeSubjective() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtExcludeSubjective)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetIncomeViewFrequency() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtIncomeViewFreq)
            ' The CInt result is returned directly instead of through a local. The behaviour
            ' matches the other Integer getters, and the Finally still runs.
            Return CInt(Rule.Value)
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function IsCopyIncomeEnabled() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtEnableCopyIncome)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetInfantBloodwork() As Integer
        Dim Rule As StateBusinessRule
        Try
            ' Passing True for recordExist makes a missing row come back as Nothing instead of
            ' an exception, so a state without this rule gets 0. A row that exists but holds
            ' non-numeric text still throws.
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtInfantBloodWork, True, True)
            If Rule IsNot Nothing Then
                Dim ret As Integer = CInt(Rule.Value)
                Return ret
            Else
                Return 0
            End If

        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetCaptureMedicalHome() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtCaptureMedicalHome)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetHospitalDischargeDateRequired() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtHospitalDischargeDateRequired)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetEducationContactForChecks() As String
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtEducationContactForChecks)
            ' The text is returned as stored, without trimming or validation. An empty VALUE
            ' comes back as an empty string.
            Dim ret As String = Rule.Value
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetCaptureTribe() As Boolean
        Dim Rule As StateBusinessRule
        Try
            ' With recordExist True, a state without the tribe rule gets False. A row whose VALUE
            ' is not Y, N, 1 or 0 still throws.
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtCaptureTribe, True, True)
            If Rule Is Nothing Then Return False

            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function UseLocalReferralReferences() As Boolean
        Dim Rule As StateBusinessRule
        Try
            ' This has the same shape as GetCaptureTribe. A missing brtReferralLocalExtAgency row
            ' means False, so the result is True only when the row exists and converts to True.
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtReferralLocalExtAgency, True, True)
            If Rule Is Nothing Then Return False
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetMaximumReferralsPerDay() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtReferralsPerDay)
            ' Any integer is returned, including 0. What a 0 limit means is left to the caller.
            Dim ret As Integer = CInt(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function IsAssignRiskFactorsAllowed() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtAssignRisk)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function IsDeleteEdContact() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtDeleteEdContact)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function GetScreenAfterPrescreen() As Integer
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtScreenAfterPrescreen)
            ' The result is an Integer, not a Boolean. "1" gives 1, and the caller decides what
            ' each number selects.
            Dim ret As Integer = CInt(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function IsSaveDupDemographics() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtSaveDupDemographics)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function IsReferBFCounselorEnabled() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtReferBFCounselor)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function IsOneYearInfantCertification() As Boolean
        Dim Rule As StateBusinessRule
        Try
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brt1yearInfantCert)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

    Public Shared Function CanEndCertificationBeforeWeekend() As Boolean
        Dim Rule As StateBusinessRule
        Try
            ' Only the brtEndCertWeekend flag is reported here. No certification end date is
            ' computed in this method.
            Rule = GetBusinessRule(BusinessRulesTypeEnum.brtEndCertWeekend)
            Dim ret As Boolean = ConvertStringToBoolean(Rule.Value)
            Return ret
        Catch ex As Exception
            Throw ex
        Finally
            Rule = Nothing
        End Try
    End Function

#End Region

End Class
