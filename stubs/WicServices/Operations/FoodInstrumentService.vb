' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.FoodInstrumentService: whether a household's EBT benefits are pending with the EBT processor (050
' EBTIssuance, which the agent's offline branch calls; the Participant Folder asks it as it opens a participant of an EBT
' clinic), as the Translator's XML of the mode's number that the agent reads.

Namespace Global.WicServicesStandIn.Operations

    Public Class FoodInstrumentService

        Public Function EBTIssuanceIsHouseholdPendingByStateWICID(ByVal StateWICID As String) As String
            Return AsText(New WIC.FoodInstruments.EBTIssuance().IsHouseholdPendingByStateWICID(StateWICID))
        End Function

        Public Function EBTIssuanceIsHouseholdPendingByHHID(ByVal HHid As String) As String
            Return AsText(New WIC.FoodInstruments.EBTIssuance().IsHouseholdPendingByHHID(HHid))
        End Function

        Private Shared Function AsText(ByVal mode As WIC.Common.Utilities.EBTBenefitMessageMode) As String
            Return Answers.TranslatorXml(CStr(CInt(mode)))
        End Function

    End Class

End Namespace
