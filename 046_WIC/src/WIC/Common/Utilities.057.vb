Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' The outcome of an EBT issuance step. ParticipantServicesAgent.ResolveEBTPendting starts from
        ''' EBTUnknownError and takes the integer the participant service returns as the code.
        ''' </summary>
        Public Enum EBTIssuanceReturnCode
            EBTUnknownError = -1
        End Enum

    End Class

End Namespace
