' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.ParticipantServices: operations of the participant service that the manager of the agent's offline branch
' (055 ParticipantManager) holds under another name, the program-in-use check of 007's programs window, and the
' waiting-list eligibility profiles the reference utility lists (066 frmMaintainWaitingListProfiles).

Namespace Global.WicServicesStandIn.Operations

    Public Class ParticipantServices
        Inherits WIC.Common.BusinessManagerBase

        ''' <summary>The households whose EBT issuance is pending (VendorList's start: those of compliance buys).</summary>
        Public Function GetEBTPendingHouseHolds(ByVal IsComplianceBuy As Boolean) As DataTable
            Return New WIC.Participant.ParticipantManager().GetPendingEBTHouseHolds(IsComplianceBuy)
        End Function

        ''' <summary>
        ''' 007 frmPrograms, before it deletes a program or an organization: whether a participant's referral names it
        ''' (REFERRALCONTACTITEM: a program by its id and level, an organization when no program is given).
        ''' </summary>
        Public Function IsProgramInUse(ByVal programId As Integer, ByVal organizationId As Integer, ByVal programLevel As String) As Boolean
            If programId = 0 Then Return New WIC.Participant.ParticipantManager().IsOrganizationInUse(organizationId)
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters()
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, programId), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateLocal", DRALENIA.BPDS.DataAccess.OperatorType.Equal, programLevel), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            Dim items As New WIC.Participant.ReferralContactItems()
            DBHelper.Search(WIC.Participant.Mapping.ReferralContactItemMapping.GetMappings(), items, filters)
            Return items.Count > 0
        End Function

        ''' <summary>Every waiting-list eligibility profile, read by the profile's mapping (the window reads them with the Translator).</summary>
        Public Function GetAllWaitingListProfiles() As WIC.Participant.WaitingListEligibilityProfiles
            Dim profiles As New WIC.Participant.WaitingListEligibilityProfiles()
            Try
                DBHelper.Search(WIC.Participant.Mapping.WaitingListEligibilityProfileMapping.GetMappings(), profiles)
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return profiles
        End Function

    End Class

End Namespace
