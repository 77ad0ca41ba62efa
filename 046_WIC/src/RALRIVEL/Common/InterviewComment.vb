' String-table row for interview comments. The GetMappings override names table InterviewComment,
' ID procedure GetNextInterviewCommentID and key column InterviewCommentID, and StringTableRow
' supplies the rest.
Namespace WIC.Common

<Serializable()> _
Public Class InterviewComment
	Inherits StringTableRow

	Public Sub New()

	End Sub

    '-----------------------------------------------------------------------------
    ' GetMappings - Get the information about the table.
    '
    '-----------------------------------------------------------------------------
	Public Overrides Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

		Return Mapping.StringTableRowMapping.GetMappings("InterviewComment", "GetNextInterviewCommentID", "InterviewCommentID")

	End Function

End Class
End Namespace
