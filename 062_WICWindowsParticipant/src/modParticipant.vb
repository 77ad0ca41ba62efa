' Two participant eligibility checks. IsAdjunctivelyEligible takes the participant's most recent
' income contact and asks the participant services agent for adjunctive eligibility rows by state
' WIC id, adding that contact's screen date when one exists. It returns True on the first
' qualifying row. IsOverIncome compares the most recent income contact's amount with the cached
' eligibility amount for the same household size in the current fiscal year.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.Participant


Public Module modParticipant

    Public Function IsAdjunctivelyEligible(ByVal Participant As WIC.Participant.Participant) As Boolean

        Dim lIsAdjunctivelyEligible As Boolean = False

        If Participant Is Nothing Then
            Return lIsAdjunctivelyEligible
        End If

        ' A participant with a Member uses the member's StateWicId; otherwise the participant's
        ' own StateWicId is used.
        Dim lStateWicId As String = If(Participant.Member IsNot Nothing, Participant.Member.StateWicId, Participant.StateWicId)

        Dim lMostRecentIncomeContactScreenDate As Date = Nothing

        'get the most recent income contact.
        Dim lIncomeContacts As IncomeContacts = Participant.IncomeContacts
        If lIncomeContacts IsNot Nothing Then
            Dim lMostRecentIncomeContact As IncomeContact = lIncomeContacts.GetMostRecentIncomeContact()
            If Not lMostRecentIncomeContact Is Nothing Then
                lMostRecentIncomeContactScreenDate = WIC.Common.Utilities.FloorOfDate(lMostRecentIncomeContact.ScreenDate)
            End If
        End If

        Dim lDataSet As dsAdjEligibilityContact = New dsAdjEligibilityContact

        'if there is no income contact get adj contacts based on statewicid.
        If lMostRecentIncomeContactScreenDate = Nothing Then
            lDataSet = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetAdjEligContactByStateWicID(lStateWicId)
            'if there is an income contact get adj contacts based on the statewicid and screen date.
        Else
            lDataSet = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetAdjEligContactByStateWicIDandScreenDate(lStateWicId, lMostRecentIncomeContactScreenDate)
        End If

        ' Returns True on the first row that either has this participant's StateWicId or is not
        ' marked individual-only. For example, a row for another id with INDIVIDUALONLY "y" is
        ' skipped, while one with "N" qualifies. An empty result gives False.
        For Each lAdjContactrow As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In lDataSet.INCOMECONTACTADJUNCTIVEITEM.Rows
            'ignore adjunctive records that are for an individual program (i.e., individualonly = 'y')
            If lAdjContactrow.STATEWICID = lStateWicId OrElse lAdjContactrow.INDIVIDUALONLY.ToUpper() <> "Y" Then
                lIsAdjunctivelyEligible = True
                Exit For
            End If
        Next

        Return lIsAdjunctivelyEligible

    End Function

    Public Function IsOverIncome(ByVal Participant As WIC.Participant.Participant) As Boolean

        Dim lMonthlyIncome As Decimal = 0.0
        ' Starts at Decimal.MaxValue, so when no table row matches the household size, the final
        ' comparison is False.
        Dim lParticipantIncomeEligibilityAmount As Decimal = Decimal.MaxValue
        ' With no income contact, the household size stays 1 and the income stays 0.
        Dim lHouseholdsize As Integer = 1
        Dim lItem As IncomeEligibilityAmount

        'BP:07039/07090
        If Participant Is Nothing Then
            Return False
        End If

        Dim lInterviewIncomeMonthly As WIC.Participant.IncomeContacts = Participant.IncomeContacts


            If lInterviewIncomeMonthly IsNot Nothing Then
                Dim lRecord As IncomeContact = lInterviewIncomeMonthly.GetMostRecentIncomeContact()
                If Not lRecord Is Nothing Then
                    ' lMonthlyIncome receives the contact's AnnualAmount, and that value is
                    ' compared with the table's AnnualAmount.
                    lMonthlyIncome = lRecord.AnnualAmount
                    lHouseholdsize = lRecord.HouseholdSize
                End If
            End If
            'End BP:07039

            'Need to see if participant's income is higher than the amount in the Income eligibility table for the persons household size.

            Dim lFiscalYear As String = WIC.LocalCache.BusinessRules.GetFiscalYear(Date.Today)

            Dim lParticipantIncomeEligibilityAmounts As WIC.Participant.IncomeEligibilityAmounts = New WIC.Participant.IncomeEligibilityAmounts

            Dim lLocalReferenceData As New LocalReferenceData

            Dim lFilters As New Filters()
            lFilters.Add(New Filter("FiscalYear", OperatorType.Equal, lFiscalYear), ComparerType.[And])

            ' Loads the cached ParticipantIncomeEligibilityAmount table, then Search keeps only
            ' the rows matching the fiscal-year filter.
            lLocalReferenceData.GetData(LocalReferenceData.TableEnum.ParticipantIncomeEligibilityAmount, WIC.Participant.Mapping.IncomeEligibilityAmountMapping.GetMappings(), lParticipantIncomeEligibilityAmounts, Nothing, False)
            lParticipantIncomeEligibilityAmounts = lParticipantIncomeEligibilityAmounts.Search(lFilters)

            If lParticipantIncomeEligibilityAmounts IsNot Nothing Then
                For lIndex As Integer = 0 To lParticipantIncomeEligibilityAmounts.Count - 1
                    lItem = lParticipantIncomeEligibilityAmounts(lIndex)
                    ' BP:07039/07090

                    If lItem.HouseholdSize = lHouseholdsize Then
                        lParticipantIncomeEligibilityAmount = lItem.AnnualAmount
                        Exit For
                    End If
                Next
            End If

        ' Strictly greater: with a limit of 40000, an income of 45000 is over income, but an
        ' income of exactly 40000 is not.
        Return (lMonthlyIncome > lParticipantIncomeEligibilityAmount)

    End Function

End Module
