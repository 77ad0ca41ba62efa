' String-table row for interview texts. The GetMappings override names table InterviewText, ID
' procedure GetNextInterviewTextID and key column InterviewTextID, and StringTableRow supplies the
' rest.
Namespace WIC.Common

<Serializable()> _
Public Class InterviewText
	Inherits StringTableRow

	Public Sub New()

	End Sub

    '-----------------------------------------------------------------------------
    ' GetMappings - Get the information about the table.
    '
    '-----------------------------------------------------------------------------
	Public Overrides Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

		Return Mapping.StringTableRowMapping.GetMappings("InterviewText", "GetNextInterviewTextID", "InterviewTextID")

	End Function

End Class
End Namespace
