''' <summary>
''' Fixed reason codes the manager stamps on certifications, as the code values of
''' TerminationReasonTypeEnum and IneligibilityReasonTypeEnum (Ralrivel.Participant.Mid.vb).
''' </summary>
Public NotInheritable Class Constants

    ''' <summary>
    ''' Termination reason codes (TerminationReasonTypeEnum, numbered from 0).
    ''' </summary>
    Public NotInheritable Class FDTermination
        ''' <summary>irtNonParticipation.</summary>
        Public Const No_Longer_Participating As String = "6"
    End Class

    ''' <summary>
    ''' Ineligibility reason codes (IneligibilityReasonTypeEnum, numbered from 1).
    ''' </summary>
    Public NotInheritable Class FDIneligible
        ''' <summary>irtNoRiskFactors: no nutritional risk found.</summary>
        Public Const Nutritionally_At_risk As String = "4"
    End Class

    ''' <summary>
    ''' Benefit category codes, as the transaction type of the pending food instrument item details
    ''' (EbtPending_FoodInstrumentItemDetail.TransactionTypeId) that a pending void keeps.
    ''' </summary>
    Public NotInheritable Class BenefitCategoryCodes
        ''' <summary>The food benefit items a void sends, transaction type 3.</summary>
        Public Const Food As String = "3"
    End Class

End Class
