' String-table row for interview names. The GetMappings override names table InterviewName, ID
' procedure GetNextInterviewNameID and key column InterviewNameID, and StringTableRow supplies the
' rest.
Namespace WIC.Common

<Serializable()> _
Public Class InterviewName
	Inherits StringTableRow

	Public Sub New()

	End Sub

    '-----------------------------------------------------------------------------
    ' GetMappings - Get the information about the table.
    '
    '-----------------------------------------------------------------------------
	Public Overrides Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

		Return Mapping.StringTableRowMapping.GetMappings("InterviewName", "GetNextInterviewNameID", "InterviewNameID")

	End Function

End Class
End Namespace
