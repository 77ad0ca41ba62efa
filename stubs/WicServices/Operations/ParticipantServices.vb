' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.ParticipantServices: operations of the participant service that the manager of the agent's offline branch
' (055 ParticipantManager) holds under another name.

Namespace Global.WicServicesStandIn.Operations

    Public Class ParticipantServices

        ''' <summary>The households whose EBT issuance is pending (VendorList's start: those of compliance buys).</summary>
        Public Function GetEBTPendingHouseHolds(ByVal IsComplianceBuy As Boolean) As DataTable
            Return New WIC.Participant.ParticipantManager().GetPendingEBTHouseHolds(IsComplianceBuy)
        End Function

    End Class

End Namespace
