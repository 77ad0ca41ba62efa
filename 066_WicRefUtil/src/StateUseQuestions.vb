''' <summary>
''' Turns a state-use question enum value into its display label, such as "Third(3)".
''' </summary>
Public Class StateUseQuestions
    Private Const First As String = "First(1)"
    Private Const Second As String = "Second(2)"
    Private Const Third As String = "Third(3)"
    Private Const Fourth As String = "Fourth(4)"
    Private Const Fifth As String = "Fifth(5)"
    Private Const Sixth As String = "Sixth(6)"
    Private Const NotUsed As String = "NotUsed(-1)"

    ''' <summary>
    ''' Enum values are zero-based while the labels are one-based, so altFirst (0) maps to
    ''' "First(1)". altNotUsed (6) maps to "NotUsed(-1)".
    ''' </summary>
    Public Enum StateUseQuestionsTypeEnum
        altFirst = 0
        altSecond = 1
        altThird = 2
        altFourth = 3
        altFifth = 4
        altSixth = 5
        altNotUsed = 6
    End Enum

    Public Shared Function GetStateQuestionName(ByVal question As StateUseQuestions.StateUseQuestionsTypeEnum) As String

        Select Case question
            Case StateUseQuestionsTypeEnum.altFirst
                Return StateUseQuestions.First
            Case StateUseQuestionsTypeEnum.altSecond
                Return StateUseQuestions.Second
            Case StateUseQuestionsTypeEnum.altThird
                Return StateUseQuestions.Third
            Case StateUseQuestionsTypeEnum.altFourth
                Return StateUseQuestions.Fourth
            Case StateUseQuestionsTypeEnum.altFifth
                Return StateUseQuestions.Fifth
            Case StateUseQuestionsTypeEnum.altSixth
                Return StateUseQuestions.Sixth
            Case StateUseQuestionsTypeEnum.altNotUsed
                Return StateUseQuestions.NotUsed
            ' A number outside 0 to 6 that has been cast to the enum gets an empty string instead
            ' of an error.
            Case Else
                Return ""
        End Select

    End Function

End Class
