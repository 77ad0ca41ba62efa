Option Explicit On
Option Strict On

Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Utilities

''' <summary>
''' MustInherit with only Shared members, so it cannot be instantiated and serves only as a
''' holder for lookups.
''' </summary>
Public MustInherit Class ParticipantUtils

	''''<summary>
	''''To get the complete description of a given WicStatusCode.
	''''</summary>
	Public Shared Function GetWicStatusDescription( _
	 ByVal wicStatusCode As String) As String

		Dim wicStatusDescription As String
		Dim lrd As LocalReferenceData = New LocalReferenceData
		Dim filters As Filters = New Filters
		Dim wicStatuses As WicStatuses = New WicStatuses

		' Reads the whole WicStatus reference table on every call, then takes the first row
		' whose code matches.
		Try
			lrd.GetData(LocalReferenceData.TableEnum.WicStatus, _
			  WIC.Common.Mapping.WicStatusMapping.GetMappings, _
			  wicStatuses, Nothing, False)

			filters.Add(New Filter("WicStatusCode", OperatorType.Equal, _
			  wicStatusCode), ComparerType.AND_)

			Dim wicStatus As WicStatus = CType(wicStatuses.Search(filters)(0), WicStatus)

			wicStatusDescription = wicStatus.Description

		Catch ex As Exception
			' Any lookup failure goes to the caller; no default description is returned.
			Throw ex
		Finally
			lrd = Nothing
			filters = Nothing
		End Try

		Return wicStatusDescription

	End Function


	''''<summary>
	''''To get the anemia cut off for a give status, age, gender, etc.
	''''</summary>
	''''<param name="wicStatusCode">pregnant, breast feeding etc.</param>
	''''<param name="anemiaAgeCategoryId">infants,child,pregnant etc.</param>
	''''<param name="legalMunicipalityCode">need to determine the altitude </param>
	''''<param name="cigarettesPerDay">smoker or not</param>
	''''<returns>Anemia cut off VALUE </returns>
	Public Shared Function GetAnemiaCutoff(ByVal wicStatusCode As String, _
	  ByVal anemiaAgeCategoryId As String, _
	  ByVal legalMunicipalityCode As String, _
	  ByVal cigarettesPerDay As Integer) As AnemiaCutoff

		Dim altitudeId As String            'Hemoglobin_Altitude
		Dim anemiaCutoff As AnemiaCutoff
		Dim filters As Filters
		Dim anemiaCutoffs As AnemiaCutoffs
		Dim legalMunicipalitiesList As LegalMunicipalities

		Dim smokingAmountId As Integer = New ParticipantManager().GetSmokingAmount(cigarettesPerDay)
		Dim ld As LocalReferenceData = New LocalReferenceData

		'Get all anemia cutoffs
		anemiaCutoffs = New AnemiaCutoffs
		ld.GetData(LocalReferenceData.TableEnum.AnemiaCutoff, _
		 Mapping.AnemiaCutoffMapping.GetMappings, anemiaCutoffs, Nothing, False)

		'Get altitude of legal municipality
		legalMunicipalitiesList = New LegalMunicipalities
		Dim legalMunicipalities As LegalMunicipalities = New LegalMunicipalities

		ld.GetData(LocalReferenceData.TableEnum.LegalMunicipality, _
			WIC.Utilities.Mapping.LegalMunicipalityMapping.GetMappings, _
			legalMunicipalitiesList, Nothing, False)

		Dim legalMunicipality As LegalMunicipality = New LegalMunicipality
		filters = New Filters
		filters.Add(New Filter("LegalMunicipalityId", OperatorType.Equal, legalMunicipalityCode), _
			   ComparerType.AND_)

		legalMunicipalities = CType(legalMunicipalitiesList.Search(filters), LegalMunicipalities)

		' An unknown municipality leaves altitudeId empty, and the cutoff search below still
		' filters on that empty value.
		altitudeId = String.Empty
		If legalMunicipalities.Count > 0 Then
			altitudeId = legalMunicipalities.Item(0).AltitudeId
		End If

		' Starts as an empty cutoff so the caller never gets Nothing, even when the category
		' is empty or no row matches.
		anemiaCutoff = New AnemiaCutoff
		''material anemia can apply to MATERIAL_ANEMIA_W1 / MATERIAL_ANEMIA_W2 / MATERIAL_ANEMIA_WS category ids
		If anemiaAgeCategoryId <> String.Empty Then
			filters = New Filters
			filters.Add(New Filter("AgeCategoryId", OperatorType.Equal, anemiaAgeCategoryId), _
				 ComparerType.AND_)

			filters.Add(New Filter("WicStatusCode", OperatorType.Equal, wicStatusCode), _
			 ComparerType.AND_)


			filters.Add(New Filter("SmokingAmountId", OperatorType.Equal, smokingAmountId), _
			  ComparerType.AND_)

			filters.Add(New Filter("AltitudeId", OperatorType.Equal, altitudeId), _
			ComparerType.AND_)
			' All four filters are ANDed, and the first matching row wins.
			Dim theCutoffs As AnemiaCutoffs = CType(anemiaCutoffs.Search(filters), AnemiaCutoffs)

			If Not theCutoffs Is Nothing Then
				If theCutoffs.Count > 0 Then
					anemiaCutoff = theCutoffs.Item(0)
				End If
			End If
		End If

		ld = Nothing
		legalMunicipalitiesList = Nothing
		legalMunicipality = Nothing

		Return anemiaCutoff

	End Function


	''''<summary>
	''''To get the ineligibility date based on the given date.
	''''</summary>
	''''<param name="wicStatus">wicstatus for which ineligibility date is being determined</param>
	''''<param name="dateToCheck">date based on which ineligibility date has to be determined</param>
	''''<returns>ineligibility date </returns>
	Public Shared Function GetCategoricalIneligibilityDate( _
	 ByVal wicStatus As String, _
	 ByVal dateToCheck As Date) As Date

		Dim categoricalIneligibilityDate As Date
		' Each status adds its own fixed span to dateToCheck; for example, Pregnant adds 42
		' days and NonBreastFeeding adds 6 months. A Date.MinValue input or an unlisted status
		' leaves the result at Date.MinValue.
		Select Case wicStatus
			Case Enums.WicStatusCode.Infant.ToString, Enums.WicStatusCode.Child.ToString
				If dateToCheck <> Date.MinValue Then
					categoricalIneligibilityDate = dateToCheck.AddYears(5)
				End If

			Case Enums.WicStatusCode.BreastFeeding.ToString
				If dateToCheck <> Date.MinValue Then
					categoricalIneligibilityDate = dateToCheck.AddYears(1)
				End If


			Case Enums.WicStatusCode.NonBreastFeeding.ToString
				If dateToCheck <> Date.MinValue Then
					' AddMonths clamps to the last valid day, so the 31st plus 6 months can
					' land on the 28th, 29th or 30th.
					categoricalIneligibilityDate = dateToCheck.AddMonths(6)
				End If

			Case Enums.WicStatusCode.Pregnant.ToString
				If dateToCheck <> Date.MinValue Then
					categoricalIneligibilityDate = dateToCheck.AddDays(42)
				End If

		End Select

		' Moves the date to the last day of its month; for example, day 21 of a 30-day month
		' becomes day 30. The MinValue check keeps a "no date" result unchanged.
		If BusinessRules.CanCertifyTillEOM = True Then
			If Date.MinValue <> categoricalIneligibilityDate Then
				Dim outputDate As Date
				outputDate = New Date(categoricalIneligibilityDate.Year, categoricalIneligibilityDate.Month, Date.DaysInMonth(categoricalIneligibilityDate.Year, categoricalIneligibilityDate.Month))
				categoricalIneligibilityDate = outputDate
			End If
		End If


		Return categoricalIneligibilityDate

	End Function

	''''<summary>
	''''This function is based on the GetAgeCategory function . It handles 
	'''' special condition for Child/infants
	''''</summary>
	Public Shared Function GetAgeCategoryBasedOnSpecificDate(ByVal wicStatusCode As String, _
	  ByVal dateOfbirth As Date, _
	  ByVal asOfDate As Date) As AgeCategory
		Dim ageCategory As New AgeCategory

		' On or after the first birthday, an infant is looked up as a child.
		If wicStatusCode = Enums.WicStatusCode.Infant _
		  AndAlso asOfDate >= dateOfbirth.AddYears(1) Then
			wicStatusCode = Enums.WicStatusCode.Child
		End If

		ageCategory = GetAgeCategory(wicStatusCode, _
		  dateOfbirth, _
		  asOfDate)

		Return ageCategory
	End Function

	''''<summary>
	''''This function calculates the age category based upon the 
	''''participant's age and the given statuses's age scale 
	''''(months or years).
	''''</summary>
	Public Shared Function GetAgeCategory(ByVal wicStatusCode As String, _
	  ByVal dateOfBirth As Date) As AgeCategory

		Return GetAgeCategory(wicStatusCode, dateOfBirth, Today)

	End Function


	''''<summary>
	''''This function calculates the age category based upon the 
	''''participant's age and the given statuses's age scale 
	''''(months or years) for any given date throughtout the process.
	''''</summary>
	Public Shared Function GetAgeCategory(ByVal wicStatusCode As String, _
	  ByVal dateOfBirth As Date, _
	   ByVal asOfDate As Date) As AgeCategory

		' Date.MinValue means "not given" and falls back to today.
		If asOfDate = Date.MinValue Then
			asOfDate = Today
		End If

		Dim participantAge As WIC.Common.Utilities.Age
		WIC.Common.Utilities.GetAge(dateOfBirth, asOfDate, participantAge)

		Dim ageMethodCode As String
		Dim age As Integer

		' Infants are measured in months and everyone else in whole years. For example, 1 year
		' 2 months gives 14, which is capped to 11 so it stays in the infant range.
		If wicStatusCode = Enums.WicStatusCode.Infant Then
			ageMethodCode = "M"
			age = participantAge.Years * 12 + participantAge.Months

			If age > 11 Then age = 11

		Else
			ageMethodCode = "Y"
			age = participantAge.Years

		End If

		Return GetAgeCategory(wicStatusCode, _
		 ageMethodCode, age)

	End Function

	''''<summary>
	''''This function calculates the age category based upon the 
	''''participant's age and the given statuses's age scale 
	''''(months or years).
	''''</summary>
	Public Shared Function GetAgeCategory(ByVal wicStatusCode As String, _
	  ByVal ageMethodCode As String, ByVal age As Integer) As AgeCategory

		Dim filters As Filters = New Filters

		Try

			Dim lrd As New LocalReferenceData

			Dim ageCategories As New AgeCategories

			lrd.GetData(LocalReferenceData.TableEnum.AgeCategory, _
			 WIC.Common.Mapping.AgeCategoryMapping.GetMappings, _
			 ageCategories, Nothing, False)

			lrd = Nothing

			filters.Add(New Filter("WicStatusCode", OperatorType.Equal, _
			  wicStatusCode), ComparerType.AND_)

			filters.Add(New Filter("AgeMethodCode", OperatorType.Equal, _
			  ageMethodCode), ComparerType.AND_)

			filters.Add(New Filter("IsActive", OperatorType.Equal, _
			  True), ComparerType.AND_)

			Dim retAgeCats As New AgeCategories

			retAgeCats = CType(ageCategories.Search(filters), _
			 AgeCategories)

			' Temporary code to get the system to recognized a child that is zero years of age to be in 
			'  a child age category; It was not working in the search and fix may not be this simple.
			If wicStatusCode = Enums.WicStatusCode.Child And age = 0 Then
				age = 1
			ElseIf wicStatusCode = Enums.WicStatusCode.Child And age > 4 Then
				age = 4
			ElseIf wicStatusCode = Enums.WicStatusCode.Infant And age >= 12 Then
				age = 11 ' next category is child and cannot be found.
			End If

			' Rechecks the status and an inclusive MinAge..MaxAge range in memory; the first
			' category in search order that fits is returned.
			For Each ageCategory As AgeCategory In retAgeCats
				' Temporary code to fix search problems until the object is more completely refactored.
				If ageCategory.WicStatusCode = wicStatusCode AndAlso _
				   age >= ageCategory.MinAge AndAlso age <= ageCategory.MaxAge Then
					Return ageCategory
				End If

			Next
			' No match returns an empty AgeCategory, never Nothing.
			Return New AgeCategory

		Catch ex As Exception
			Throw

		Finally
			filters = Nothing

		End Try

	End Function

End Class
