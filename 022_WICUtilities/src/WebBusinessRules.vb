Imports WIC.Utilities.dsReferenceDataTableAdapters

Partial Public Class WebBusinessRules

	Public Event NeedsSaved()
	Const Yes As String = "Y"
	Const No As String = "N"

       Dim dtBusinessRules As dsReferenceData.STATEBUSINESSRULESDataTable


	Public Function GetBusinessRuleBoolean(ByVal CategoryID As String) As Boolean
		Return ConvertStringToBoolean(GetBusinessRuleValue(CategoryID))
	End Function

	''' <summary>
	''' The VALUE of the STATEBUSINESSRULES row with this CATEGORYID, or "" when there is no such
	''' row or its value is null. The table is read from the database once, on first use.
	''' </summary>
	Public Function GetBusinessRuleValue(ByVal CategoryID As String) As String
		If dtBusinessRules Is Nothing Then
			dtBusinessRules = New dsReferenceData.STATEBUSINESSRULESDataTable
			SystemManager.LoadReferenceTable(dtBusinessRules, "SELECT CATEGORYID, VALUE, DESCRIPTION FROM STATEBUSINESSRULES")
		End If

		Dim drBusinessRule As dsReferenceData.STATEBUSINESSRULESRow = dtBusinessRules.FindByCATEGORYID(CategoryID)
		If drBusinessRule Is Nothing OrElse drBusinessRule.IsVALUENull Then
			Return ""
		End If
		Return drBusinessRule.VALUE
	End Function

	''' <summary>
	''' Accepts Y or N in any case, with surrounding spaces ignored. An empty or other value
	''' throws, and Nothing fails at Trim.
	''' </summary>
	Private Shared Function ConvertStringToBoolean(ByVal flagYesNo As String) As Boolean
		' this function is here (localized) just in case work is done on data entry conversion to boolean
		' rather than simple Y/N entry

		flagYesNo = flagYesNo.Trim.ToUpper
		If flagYesNo = Yes Then
			Return True
		ElseIf flagYesNo = No Then
			Return False
		Else
			Throw New Exception("Invalid Value")
		End If
	End Function

End Class
