' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.FoodInstrumentService: whether a household's EBT benefits are pending with the EBT processor (050
' EBTIssuance, which the agent's offline branch calls; the Participant Folder asks it as it opens a participant of an EBT
' clinic), as the Translator's XML of the mode's number that the agent reads; the EBT food categories and
' subcategories (the EBT transaction history lists its items by them).

Namespace Global.WicServicesStandIn.Operations

    Public Class FoodInstrumentService

        Public Function EBTIssuanceIsHouseholdPendingByStateWICID(ByVal StateWICID As String) As String
            Return AsText(New WIC.FoodInstruments.EBTIssuance().IsHouseholdPendingByStateWICID(StateWICID))
        End Function

        Public Function EBTIssuanceIsHouseholdPendingByHHID(ByVal HHid As String) As String
            Return AsText(New WIC.FoodInstruments.EBTIssuance().IsHouseholdPendingByHHID(HHid))
        End Function

        ''' <summary>The EBT food categories and subcategories (050 EbtCategories, as the agent's offline branch loads them).</summary>
        Public Function GetEbtCatSubcats(ByVal LoadOnlyUnused As Boolean) As DataSet
            Dim categories As New WIC.FoodInstruments.EbtCategories(New WIC.FoodInstruments.dsFoodInstruments())
            categories.LoadCatSubcats(LoadOnlyUnused)
            Return categories.DataSet
        End Function

        Private Shared Function AsText(ByVal mode As WIC.Common.Utilities.EBTBenefitMessageMode) As String
            Return Answers.TranslatorXml(CStr(CInt(mode)))
        End Function

    End Class

End Namespace
