Imports WIC.Utilities.dsReferenceDataTableAdapters
''' <summary>
''' WebReferenceData handles NeedsSaved from this class to mark unsaved changes.
''' </summary>
Public Class WebAgeCategories
	Public Event NeedsSaved()
       Dim dtAgeCategories As dsReferenceData.AGECATEGORYDataTable

	''' <summary>
	''' The AGECATEGORYID of the status whose MINAGE..MAXAGE range (inclusive) holds the age today
	''' of someone born on DateOfBirth, counted in whole months where AGEMETHOD is M and in whole
	''' years otherwise. Categories are tried in SORTVALUE order; "" when none fits.
	''' </summary>
	Public Function GetAgeCategoryID(ByVal WicStatus As String, ByVal DateOfBirth As Date) As String
		If dtAgeCategories Is Nothing Then
			dtAgeCategories = New dsReferenceData.AGECATEGORYDataTable
			SystemManager.LoadReferenceTable(dtAgeCategories, "SELECT * FROM AGECATEGORY")
		End If

		Dim ageInMonths As Integer = (Date.Today.Year - DateOfBirth.Year) * 12 + Date.Today.Month - DateOfBirth.Month
		If Date.Today.Day < DateOfBirth.Day Then ageInMonths -= 1

		For Each drAgeCategory As dsReferenceData.AGECATEGORYRow In dtAgeCategories.Select("WICSTATUS = '" & WicStatus.Replace("'", "''") & "'", "SORTVALUE")
			Dim age As Integer = CInt(IIf(drAgeCategory.AGEMETHOD.Trim.ToUpper = "M", ageInMonths, ageInMonths \ 12))
			If age >= drAgeCategory.MINAGE AndAlso age <= drAgeCategory.MAXAGE Then
				Return drAgeCategory.AGECATEGORYID
			End If
		Next

		Return ""
	End Function

End Class
