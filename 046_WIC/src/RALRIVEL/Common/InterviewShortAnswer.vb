' String-table row for short interview answers. The GetMappings override names table
' InterviewShortAnswer, ID procedure GetNextInterviewShortAnswerID and key column
' InterviewShortAnswerID, and StringTableRow supplies the rest.
Namespace WIC.Common

<Serializable()> _
Public Class InterviewShortAnswer
	Inherits StringTableRow

	Public Sub New()

	End Sub

    '-----------------------------------------------------------------------------
    ' GetMappings - Get the information about the table.
    '
    '-----------------------------------------------------------------------------
	Public Overrides Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

		Return Mapping.StringTableRowMapping.GetMappings("InterviewShortAnswer", "GetNextInterviewShortAnswerID", "InterviewShortAnswerID")

	End Function

End Class
End Namespace
