''' <summary>
''' Message numbers (ResourceManager.xml) of the checks on the answers of a benefit prescription
''' question, grouped by area.
''' </summary>
Public NotInheritable Class DataDictionary

    Private Sub New()
    End Sub

    Public NotInheritable Class BenefitPrescription

        Private Sub New()
        End Sub

        ''' <summary>"{Control Label} is required." for an answer left empty.</summary>
        Public Const SingleAnswerRequired As Decimal = 10010D

        ''' <summary>"{Control Label} is required." for a comment or short answer left empty.</summary>
        Public Const commentsRequired As Decimal = 10010D

    End Class

End Class
