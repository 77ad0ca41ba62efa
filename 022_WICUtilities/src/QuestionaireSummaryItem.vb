' Pairs a questionnaire answers collection with a response rate collection for one summary; both
' are plain properties that stay Nothing until assigned.
Imports DRALENIA.BPDS.Base
Public Class QuestionaireSummaryItem
    Inherits DRALENIA.BPDS.BusinessObject
    Private mQuestionaireAnswers As QuestionnaireAnswersListItems
    Private mResponseRates As ResponseRateListItems

    Public Property QuestionaireAnswers() As QuestionnaireAnswersListItems
        Get
            Return mQuestionaireAnswers
        End Get
        Set(ByVal value As QuestionnaireAnswersListItems)
            mQuestionaireAnswers = value
        End Set
    End Property


    Public Property ResponseRates() As ResponseRateListItems
        Get
            Return mResponseRates
        End Get
        Set(ByVal value As ResponseRateListItems)
            mResponseRates = value
        End Set
    End Property

    ''' <summary>
    ''' Sets nothing, so both collections remain Nothing after construction.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' CP-3827 - added object initializer
    End Sub

    ''' <summary>
    ''' Has no body, so it checks neither collection.
    ''' </summary>
    Public Overrides Sub Verify()
        ' CP-3827 - added stubbed Verify function (for compat with BusinessObject)
    End Sub
End Class
