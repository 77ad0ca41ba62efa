' Holds the short string codes used for three question kinds.
Namespace WIC.Common
    Public Class QuestionTypes
        Public Const MultipleChoice As String = "MC"
        Public Const TrueFalse As String = "T/F"
        Public Const ShortAnswer As String = "SA"
    End Class
End Namespace
