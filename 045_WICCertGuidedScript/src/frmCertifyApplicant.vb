' Runs the dialog that confirms an applicant's certification and then carries out the steps that
' follow it. On load it shows the assigned priority and the computed certification due date, and
' sets the appointment checkbox from the staff member's permissions. Pressing OK first checks the
' report printer and then calls CertifyApplicant. That call closes out the previous certification,
' saves the participant, and links risk factors, initial contacts, mid-certification records and
' batch issuance. Depending on the flags set by the caller, OK then runs the household-lock check
' and check issuance, opens appointment scheduling, and mail-merges a certification notice. The
' caller must assign Participant before the form loads. The due-date label text carries the end
' date from DisplayCertEndDate to CertifyApplicant.
Imports System.Threading
Imports System.Data.OleDb
Imports DRALENIA.BPDS.DataAccess
Imports System.Text
Imports System.ComponentModel
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports WIC.MailMerge
Imports WIC.Utilities
Imports WIC.Participant
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Windows.FoodInstruments
Imports WIC.Reporting
Imports System.Reflection
Imports System.Reflection.Missing
Imports WIC.Windows.Reporting
Imports WIC.Charting

Public Class frmCertifyApplicant

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

#Region " Private Constants "

	Private Const ReportParameterCount As Integer = 2
	Private Const FormTitle As String = "Applicant is Certified"
	Private Const SixMonths As Integer = 6
	Private Const TwelveMonths As Integer = 12
	''' <summary>
	''' Compared with Household.LanguagePreferenceCode to choose the Spanish mail-merge template;
	''' any other code gets the default template.
	''' </summary>
	Private Const Spanish As String = "A"
	Private Const English As String = "3"
	Private Const ValueUndefined As Double = -1
	''' <summary>
	''' These adjunctive program ids are matched against ADJUNCTIVEID when the notice is built. Each
	''' one selects the dictionary category used to describe that row's proof code.
	''' </summary>
	Private Const FoodStampsID As Integer = 1
	Private Const TanfID As Integer = 2
	Private Const MedicaidID As Integer = 3
	Private Const FDPIRID As Integer = 4
	''' <summary>
	''' Any ADJUNCTIVEID equal to or above this value is treated as an other program and described
	''' from the OTHER dictionary category.
	''' </summary>
	Private Const OtherID As Integer = 5

#End Region

#Region " Private Member Variables "

	''' <summary>
	''' The participant being certified, shared by every method here. Load reads its Certification,
	''' CertifyApplicant saves it and replaces it with the saved copy, and the notice is built from
	''' that saved copy.
	''' </summary>
	Private mParticipant As Participant.Participant
	Private mIsScheduleAppointment As Boolean
	Private mUtils As Common.Utilities
	''' <summary>
	''' When True, OK goes on after certifying to check the household lock and open check issuance.
	''' </summary>
	Private mIsInvokedFromIssueChecks As Boolean
	''' <summary>
	''' Handed unchanged to frmChecksIssuance when issuance is opened.
	''' </summary>
	Private mServiceSite As ServiceSite
	''' <summary>
	''' Passed to Participant.DetermineCertEndDate, so it affects the due date shown on load and
	''' later saved as the certification end date.
	''' </summary>
	Private mInRecertification As Boolean = False

#End Region

#Region " Public Properties "

	Public Property InRecertification() As Boolean
		Get
			Return mInRecertification
		End Get
		Set(ByVal Value As Boolean)
			mInRecertification = Value
		End Set
	End Property

	Public Property Participant() As Participant.Participant
		Get
			Return mParticipant
		End Get
		Set(ByVal Value As Participant.Participant)
			mParticipant = Value
		End Set
	End Property

	''' <summary>
	''' Overwritten from chkScheduleAppt when OK is pressed, so after the dialog closes the caller
	''' can read whether scheduling was requested.
	''' </summary>
	Public Property IsScheduleAppointment() As Boolean
		Get
			Return mIsScheduleAppointment
		End Get
		Set(ByVal Value As Boolean)
			mIsScheduleAppointment = Value
		End Set
	End Property

	Public Property IsInvokedFromIssueChecks() As Boolean
		Get
			Return mIsInvokedFromIssueChecks
		End Get
		Set(ByVal Value As Boolean)
			mIsInvokedFromIssueChecks = Value
		End Set
	End Property

	Public Property ServiceSite() As ServiceSite
		Get
			Return mServiceSite
		End Get
		Set(ByVal Value As ServiceSite)
			mServiceSite = Value
		End Set
	End Property
#End Region

#Region " Private Methods "

	''' <summary>
	''' Fills one CertificationNoticeListItem from the participant, the local reference cache and
	''' the service agents, then mail-merges it to the report printer. Errors in gathering data go
	''' to HandleException. Errors in printing are shown in a message box. The cursor is always
	''' restored.
	''' </summary>
	Private Sub PrintCertificationNotice()

		Cursor = Cursors.WaitCursor

		' The list holds exactly one item; every field below is written to item 0, and the whole
		' list becomes the mail-merge data source.
		Dim oCertNoticeList As CertificationNoticeListItems = New CertificationNoticeListItems()

		Try
			oCertNoticeList.Add(New CertificationNoticeListItem())

			Dim oAppManager As WIC.Shared.Security.ApplicationManager = New WIC.Shared.Security.ApplicationManager()
			Dim oStateProfile As Common.StateProfile = New Common.StateProfile()
			Dim oUser As WIC.Security.IUser
			Dim oUserProfile As New Security.UserProfile()
			Dim sProgramName As String = BusinessRules.GetReportHeading()

			oCertNoticeList(0).SystemName = System.Environment.MachineName
			oCertNoticeList(0).ProgramName = sProgramName

			'Get user who clicks this button
			oUser = ServiceAgents.Instance.SecurityServicesAgent.GetUser(ApplicationManager.CurrentStaffMember.Identity.Name)

			' UserName is left unset when no user or profile is found. Otherwise it is formatted
			' as "First M. Last" when there is a middle initial and as "First Last" when there is
			' none, the same pattern used for every name on the notice.
			If (Not oUser Is Nothing) Then
				oUserProfile = ServiceAgents.Instance.SecurityServicesAgent.GetUserProfile(oUser.UserId)

				If (Not oUserProfile Is Nothing) Then
					If oUserProfile.MiddleInitial <> "" Then
						oCertNoticeList(0).UserName = oUserProfile.FirstName & " " & oUserProfile.MiddleInitial & ". " & oUserProfile.LastName
					Else
						oCertNoticeList(0).UserName = oUserProfile.FirstName & " " & oUserProfile.LastName
					End If
				End If
			End If
			oCertNoticeList(0).DocDate = Today.ToString("MM/dd/yyyy")
			oCertNoticeList(0).DocTime = Now.ToLongTimeString()

			oAppManager = Nothing

			Dim oLocalReference As LocalReferenceData = New LocalReferenceData

			If mParticipant.Member.MiddleInitial <> "" Then
				oCertNoticeList(0).ParticipantName = mParticipant.Member.FirstName & " " & mParticipant.Member.MiddleInitial & ". " & mParticipant.Member.LastName
			Else
				oCertNoticeList(0).ParticipantName = mParticipant.Member.FirstName & " " & mParticipant.Member.LastName
			End If

			' StaffMember first holds the raw UserProfileId and is overwritten with a formatted
			' name only when a profile is found for that id.
			oCertNoticeList(0).StaffMember = mParticipant.Member.UserProfileId
			oUserProfile = New WIC.Security.UserProfile()
			oUserProfile = WIC.ServiceAgents.Instance.SecurityServicesAgent.GetUserProfile(mParticipant.Member.UserProfileId)

			If (Not oUserProfile Is Nothing) Then
				If oUserProfile.MiddleInitial <> "" Then
					oCertNoticeList(0).StaffMember = oUserProfile.FirstName & " " & oUserProfile.MiddleInitial & ". " & oUserProfile.LastName
				Else
					oCertNoticeList(0).StaffMember = oUserProfile.FirstName & " " & oUserProfile.LastName
				End If
			End If

			Dim oAgencies As New Agencies
			Dim oFilters As Filters = New Filters()

			' The agency comes from the local cache filtered on the member's AgencyId, and item 0
			' is read directly, so a match is expected.
			oFilters.Add(New Filter("AgencyId", OperatorType.Equal, mParticipant.Member.AgencyId))
			oLocalReference.GetData(LocalReferenceData.TableEnum.AgenciesLocal, Mapping.AgencyMapping.GetMappings, oAgencies, oFilters, False)

			oCertNoticeList(0).AgencyId = oAgencies(0).AgencyId
			oCertNoticeList(0).AgencyName = oAgencies(0).Name

			oAgencies = Nothing

			Dim oServiceSites As New ServiceSites()
			oFilters = New Filters()

			oFilters.Add(New Filter("AgencyId", OperatorType.Equal, mParticipant.Member.AgencyId))
			' The service site is filtered on both agency and clinic id, so it is the member's own
			' clinic within the member's agency.
			oFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, mParticipant.Member.ClinicId))

			oLocalReference.GetData(LocalReferenceData.TableEnum.ServiceSitesLocal, Mapping.ServiceSiteMapping.GetMappings, oServiceSites, oFilters, False)

			oCertNoticeList(0).ServiceSiteId = oServiceSites(0).ServiceSiteId
			oCertNoticeList(0).ServiceSiteName = oServiceSites(0).Name

			oServiceSites = Nothing

			oCertNoticeList(0).StateWicId = mParticipant.Member.StateWicId
			oCertNoticeList(0).HouseholdId = mParticipant.Member.HouseholdId
			oCertNoticeList(0).Address = mParticipant.Household.MailAddress
			oCertNoticeList(0).City = mParticipant.Household.MailCity
			oCertNoticeList(0).StateCode = mParticipant.Household.MailState

			' A nine-character zip such as 123456789 prints as 12345-6789. A value of five or
			' fewer characters prints as it is. An empty value leaves ZipCode unset.
			If mParticipant.Household.MailZip <> "" Then
				If mParticipant.Household.MailZip.Length > 5 Then
					oCertNoticeList(0).ZipCode = mParticipant.Household.MailZip.Substring(0, 5) & "-" & _
					mParticipant.Household.MailZip.Substring(5, 4)
				Else
					oCertNoticeList(0).ZipCode = mParticipant.Household.MailZip
				End If
			End If

			oCertNoticeList(0).Telephone = FormatTelephone(mParticipant.Household.Telephone1)
			oCertNoticeList(0).Gender = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.Gender, mParticipant.Member.GenderCode)

			Dim oWicStatuses As New WICStatuses
			oFilters = New Filters()
			oFilters.Add(New Filter("WICSTATUS", OperatorType.Equal, mParticipant.Member.WicStatusCode))
			oLocalReference.GetData(LocalReferenceData.TableEnum.WICStatusLocal, Mapping.WicStatusMapping.GetMappings, oWicStatuses, oFilters, False)

			oCertNoticeList(0).WicCategory = oWicStatuses(0).Description
			oWicStatuses = Nothing

			oCertNoticeList(0).Priority = mParticipant.Certification.AssignedPriorityCode

			Dim oRaceEthnicities As New RaceEthnicityListItems()

			If mParticipant.Member.RaceEthnicityCode <> "" Then

				oFilters = New Filters()
				oFilters.Add(New Filter("WICRACEETHNICITYCD", OperatorType.Equal, mParticipant.Member.RaceEthnicityCode))
				oLocalReference.GetData(LocalReferenceData.TableEnum.RaceEthnicity, Mapping.RaceEthnicityListItemMapping.GetMappings, oRaceEthnicities, oFilters, False)

				If oRaceEthnicities.Count > 0 Then
					oCertNoticeList(0).RaceEthnicity = oRaceEthnicities(0).WicRaceDescription
				Else
					oCertNoticeList(0).RaceEthnicity = ""
				End If

				oRaceEthnicities = Nothing
			Else

				oCertNoticeList(0).RaceEthnicity = ""
			End If

			oCertNoticeList(0).Migrant = IIf(mParticipant.Household.IsMigrant = True, "Yes", "No")
			oCertNoticeList(0).Homeless = IIf(mParticipant.Household.IsHomeless = True, "Yes", "No")
			oCertNoticeList(0).DateOfBirth = mParticipant.Member.DateOfBirth.ToString("MM/dd/yyyy")

			If mParticipant.Household.AuthRepMiddleInitial <> "" Then
				oCertNoticeList(0).AuthRepName = mParticipant.Household.AuthRepFirstName & " " & mParticipant.Household.AuthRepMiddleInitial & ". " & mParticipant.Household.AuthRepLastName
			Else
				oCertNoticeList(0).AuthRepName = mParticipant.Household.AuthRepFirstName & " " & mParticipant.Household.AuthRepLastName
			End If

			If mParticipant.Household.AltRep1MiddleInitial <> "" Then
				oCertNoticeList(0).AltAuthRepName1 = mParticipant.Household.AltRep1FirstName & " " & mParticipant.Household.AltRep1MiddleInitial & ". " & mParticipant.Household.AltRep1LastName
			Else
				oCertNoticeList(0).AltAuthRepName1 = mParticipant.Household.AltRep1FirstName & " " & mParticipant.Household.AltRep1LastName
			End If

			If mParticipant.Household.AltRep2MiddleInitial <> "" Then
				oCertNoticeList(0).AltAuthRepName2 = mParticipant.Household.AltRep2FirstName & " " & mParticipant.Household.AltRep2MiddleInitial & ". " & mParticipant.Household.AltRep2LastName
			Else
				oCertNoticeList(0).AltAuthRepName2 = mParticipant.Household.AltRep2FirstName & " " & mParticipant.Household.AltRep2LastName
			End If

			' Infants and children have their identification proof code described from the infant
			' list; all other categories use the adult list.
			If mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant Or mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child Then
				oCertNoticeList(0).IdProof = WIC.LocalCache.Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.IdentificationInfant, mParticipant.Member.IdentificationProofCode)
			Else
				oCertNoticeList(0).IdProof = WIC.LocalCache.Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.IdentificationAdult, mParticipant.Member.IdentificationProofCode)
			End If

			oCertNoticeList(0).ResidenceProof = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.ResidenceProof, mParticipant.Member.ResidencyProofCode)

			' The dictionary lookup can return Nothing, and this keeps the merge field an empty
			' string.
			If oCertNoticeList(0).ResidenceProof Is Nothing Then
				oCertNoticeList(0).ResidenceProof = ""
			End If

			Dim oEducationContacts As New EducationContacts()

			oFilters = New Filters()

			' Only education contacts whose CertStartDate equals the current certification's start
			' date are counted.
			oFilters.Add(New Filter("CertStartDate", OperatorType.Equal, mParticipant.Certification.StartDate))

			oEducationContacts = mParticipant.EducationContacts.Search(oFilters)

			oCertNoticeList(0).EducationContactsCount = oEducationContacts.Count

			oEducationContacts = Nothing
			oFilters = Nothing

			Dim iHouseholdSize As Integer

			' Sorting descending puts the latest screening at index 0. The sort is done on
			' the participant's own collection, so the adjunctive eligibility code further
			' down also reads this latest contact.
			If mParticipant.IncomeContacts.Count > 0 Then
				mParticipant.IncomeContacts.Sort("ScreenDate", SortDirection.Descending)

				' A ScreenDate equal to Nothing is the default Date, meaning the latest contact
				' was never screened, so none of the income fields are filled.
				If mParticipant.IncomeContacts(0).ScreenDate <> Nothing Then

					If Not mParticipant.IncomeContacts(0).IncomeItems Is Nothing Then
						oCertNoticeList(0).IncomeDate = mParticipant.IncomeContacts(0).ScreenDate.ToString("MM/dd/yyyy")
					End If

					'get householdsize, amount, proof
					iHouseholdSize = 1
					' decAmount starts at zero, so a contact with no income items prints
					' FormatCurrency(0) rather than leaving the field blank.
					Dim decAmount As Decimal

					If Not mParticipant.IncomeContacts(0).IncomeItems Is Nothing Then
						If mParticipant.IncomeContacts(0).IncomeItems.Count > 0 Then
							decAmount = mParticipant.IncomeContacts(0).AnnualAmount
						End If
					End If

					oCertNoticeList(0).IncomeAmount = FormatCurrency(decAmount) 'compute calculated amount

					If Not mParticipant.IncomeContacts(0).IncomeItems Is Nothing Then
						If mParticipant.IncomeContacts(0).IncomeItems.Count > 0 Then
							oCertNoticeList(0).IncomeProof = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.IncomeVerification, mParticipant.IncomeContacts(0).IncomeItems(0).ProofOfIncome)
						End If
					End If

					If mParticipant.IncomeContacts(0).PresumptiveEligibilityDate <> Nothing Then
						oCertNoticeList(0).PresumptiveEligibilityDate = mParticipant.IncomeContacts(0).PresumptiveEligibilityDate.ToString("MM/dd/yyyy")
					Else
						oCertNoticeList(0).PresumptiveEligibilityDate = ""
					End If

					oCertNoticeList(0).HouseholdSize = mParticipant.IncomeContacts(0).HouseholdSize.ToString
				End If
			End If

			Dim oStats As New CdcStatisticsCalculator
			Dim aContacts As AnthropContacts
			aContacts = mParticipant.AnthropContacts
			' Sorting newest first and then stopping at the first contact for the current
			' certification picks that certification's most recent measurement.
			aContacts.Sort("MeasurementDate", SortDirection.Descending)
			Dim oAnthropContact As New AnthropContact
			Dim iAgeInMonths As Double
			Dim dHeightCm As Double
			Dim dWeightKg As Double
			Dim oGender As CdcStatisticsCalculator.GenderTypeEnum
			Dim oMeasurementStyle As CdcStatisticsCalculator.MeasurementStyleEnum
			Dim oCdcStatistics As CdcStatisticsCalculator.CdcStatistics

			' When no contact matches, the For Each variable keeps the last item visited, which is
			' the oldest after the sort. With an empty collection it stays the blank
			' AnthropContact created above, so the checks below see zero and Nothing values.
			For Each oAnthropContact In aContacts
				If oAnthropContact.CertificationStartDate = mParticipant.Certification.StartDate Then
					Exit For
				End If
			Next

			' Age is measured at the measurement date for the growth statistics; it stays 0 when
			' there is no measurement.
			If oAnthropContact.MeasurementDate <> Nothing Then

				iAgeInMonths = Common.Utilities.GetAgeInMonths(mParticipant.Member.DateOfBirth, oAnthropContact.MeasurementDate)
			End If

			If oAnthropContact.LengthInches <> 0 Then
				' Eighths are added as a fraction before conversion: 30 inches and 4 eighths
				' become 30.5 inches.
				dHeightCm = CdcStatisticsCalculator.InchesToCm(oAnthropContact.LengthInches + (oAnthropContact.LengthEighths * 0.125))
			End If

			If oAnthropContact.WeightPounds <> 0 Then
				' Ounces are added as sixteenths of a pound: 20 pounds 8 ounces become 20.5 pounds
				' before conversion to kilograms.
				dWeightKg = CdcStatisticsCalculator.LbsToKg(oAnthropContact.WeightPounds + (oAnthropContact.WeightOunces * 0.0625))
			End If

			If oAnthropContact.WasRecumbent = True Then
				oMeasurementStyle = CdcStatisticsCalculator.MeasurementStyleEnum.Recumbent
			Else
				oMeasurementStyle = CdcStatisticsCalculator.MeasurementStyleEnum.Standing
			End If

			' Any gender code other than "M" is passed to the calculator as female.
			If mParticipant.Member.GenderCode = "M" Then
				oGender = CdcStatisticsCalculator.GenderTypeEnum.Male
			Else
				oGender = CdcStatisticsCalculator.GenderTypeEnum.Female
			End If

			With oStats
				' Statistics are computed even when height or weight is zero. The percentage
				' fields below print only when the matching measurement is non-zero.
				oCdcStatistics = .GetStatistics(iAgeInMonths, oGender, dHeightCm, dWeightKg, oMeasurementStyle)
			End With

			If oAnthropContact.MeasurementDate <> Nothing Then

				oCertNoticeList(0).MeasurementDate = oAnthropContact.MeasurementDate.ToString("MM/dd/yyyy")
			Else
				oCertNoticeList(0).MeasurementDate = ""
			End If

			If oAnthropContact.LengthInches <> 0 Then
				oCertNoticeList(0).Stature = GetStature(oAnthropContact.LengthInches, oAnthropContact.LengthEighths)
			Else
				oCertNoticeList(0).Stature = ""
			End If

			' Weight prints only for a contact that was loaded rather than newly created, so the
			' blank default contact prints nothing.
			If oAnthropContact.IsNew() = False Then
				If oAnthropContact.WeightPounds <> 0 Then
					oCertNoticeList(0).Weight = oAnthropContact.WeightPounds.ToString & " pounds " & oAnthropContact.WeightOunces.ToString & " ounces"
				Else
					oCertNoticeList(0).Weight = ""
				End If
			Else
				oCertNoticeList(0).Weight = ""
			End If

			' Growth percentages apply only to infants and children; every other category has them
			' cleared, BMI included.
			If mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant Or mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child Then
				oCertNoticeList(0).WeightForHeightPercentage = oCdcStatistics.AnthropStatistics.WeightForHeightPercentString("0.00%")

				If dHeightCm <> 0 Then
					' Percentages are rounded to two decimals and suffixed, for example 47.256
					' prints as 47.26%.
					oCertNoticeList(0).HeightStaturePercentage = Math.Round(oCdcStatistics.AnthropStatistics.HeightForAgePercent, 2) & "%"
				Else
					oCertNoticeList(0).HeightStaturePercentage = ""
				End If

				If dWeightKg <> 0 Then
					oCertNoticeList(0).WeightStaturePercentage = Math.Round(oCdcStatistics.AnthropStatistics.WeightForAgePercent, 2) & "%"
				Else
					oCertNoticeList(0).WeightStaturePercentage = ""
				End If
			Else
				oCertNoticeList(0).HeightStaturePercentage = ""
				oCertNoticeList(0).WeightStaturePercentage = ""
				oCertNoticeList(0).WeightForHeightPercentage = ""
				oCertNoticeList(0).BMI = ""
			End If

			Dim oCalculator As New CdcStatisticsCalculator()

			' Age is recomputed as of now rather than at measurement, and only participants over
			' 24 months get BMI fields. Younger ones keep whatever the branch above left.
			iAgeInMonths = Common.Utilities.GetAgeInMonths(mParticipant.Member.DateOfBirth, System.DateTime.Now)

			If iAgeInMonths > 24 Then

				If dHeightCm > 0 And dWeightKg > 0 Then

					' A BmiPercent of -1 is treated as no result and prints N/A.
					If oCdcStatistics.BmiStatistics.BmiPercent = -1 Then
						oCertNoticeList(0).BMIPercentage = "N/A"
					Else
						' The percentile is scaled down for the percent format, for example 85
						' becomes 0.85 and prints as 85.0%.
						oCertNoticeList(0).BMIPercentage = Format(oCdcStatistics.BmiStatistics.BmiPercent / 100, "00.0%")
					End If

					' The BMI is printed with one decimal, for example 16.24 prints as 16.2.
					oCertNoticeList(0).BMI = Format(oCdcStatistics.BmiStatistics.Bmi, "00.0")
				Else
					oCertNoticeList(0).BMIPercentage = ""
					oCertNoticeList(0).BMI = ""
				End If
			End If

			Dim oBloodworkItems As BloodworkItems
			oBloodworkItems = mParticipant.BloodworkItems
			oBloodworkItems.Sort("ResultDate", SortDirection.Descending)
			Dim oBloodwork As New Bloodwork

			' The same newest-first selection as for measurements. If nothing matches, the last or
			' blank item is left in oBloodwork, and IsNew decides whether any values print.
			For Each oBloodwork In oBloodworkItems
				If oBloodwork.CertStartDate = mParticipant.Certification.StartDate Then
					Exit For
				End If
			Next

			If oBloodwork.ResultDate <> Nothing Then
				oCertNoticeList(0).BloodWorkResultDate = oBloodwork.ResultDate.ToString("MM/dd/yyyy")
			Else
				oCertNoticeList(0).BloodWorkResultDate = ""
			End If

			If oBloodwork.IsNew() = False Then
				oCertNoticeList(0).Hemoglobin = oBloodwork.Hemoglobin.ToString
				oCertNoticeList(0).Hematocrit = oBloodwork.Hematocrit.ToString
				oCertNoticeList(0).Lead = oBloodwork.Lead.ToString
				oCertNoticeList(0).EP = oBloodwork.Ep.ToString
			Else
				oCertNoticeList(0).Hemoglobin = ""
				oCertNoticeList(0).Hematocrit = ""
				oCertNoticeList(0).Lead = ""
				oCertNoticeList(0).EP = ""
			End If

			' The exception reason is copied from whichever bloodwork record the loop left
			' selected, matched or not.
			oCertNoticeList(0).ExceptionReason = oBloodwork.ExceptionReasonDescription

			If mParticipant.IncomeContacts.Count > 0 Then

				' When the latest income contact has no adjunctive contact attached, one is
				' fetched. The fetch uses the StateWicId alone when the contact has no screen
				' date, and the StateWicId plus screen date otherwise.
				If mParticipant.IncomeContacts(0).MemberAdjEligibilityContact Is Nothing Then
					'fills adjunctive information now

					Dim dsAdjEligContact As dsAdjEligibilityContact = New dsAdjEligibilityContact


					If mParticipant.IncomeContacts(0).ScreenDate = Nothing Then
						dsAdjEligContact = ServiceAgents.Instance.ParticipantServicesAgent.GetAdjEligContactByStateWicID(mParticipant.Member.StateWicId)
					Else
						dsAdjEligContact = ServiceAgents.Instance.ParticipantServicesAgent.GetAdjEligContactByStateWicIDandScreenDate(mParticipant.Member.StateWicId, mParticipant.IncomeContacts(0).ScreenDate)
					End If

					Dim objMemberAdjEligibilityContact As AdjunctiveEligibilityContact

					objMemberAdjEligibilityContact = New AdjunctiveEligibilityContact(dsAdjEligContact)

					mParticipant.IncomeContacts(0).MemberAdjEligibilityContact = objMemberAdjEligibilityContact
				End If
			End If

			If mParticipant.IncomeContacts.Count > 0 AndAlso mParticipant.IncomeContacts(0).MemberAdjEligibilityContact IsNot Nothing Then

				Dim strPROOFCODE As String = String.Empty
				Dim strPROOFCODE_DESC As String = String.Empty
				Dim sbAdjunctiveEligibilityAndProofStr As StringBuilder = New StringBuilder
				Dim objMemberAdjEligibility As AdjunctiveEligibility

				' The lookup that turns an ADJUNCTIVEID into a program name is fetched fresh from
				' the service each time a notice is built.
				objMemberAdjEligibility = New AdjunctiveEligibility(ServiceAgents.Instance.ParticipantServicesAgent.GetAdjunctiveEligibility)

				' Each row is appended as "program name/proof description", with rows separated by
				' ", ". For example, rows with ids 1 and 3 give "name1/proof1, name3/proof3". Rows
				' whose id matches none of the branches add nothing.
				For Each objResult As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In mParticipant.IncomeContacts(0).MemberAdjEligibilityContact.DataSet.INCOMECONTACTADJUNCTIVEITEM

					strPROOFCODE = objResult.PROOFCODE.Trim

					If objResult.ADJUNCTIVEID = FoodStampsID Then
						If sbAdjunctiveEligibilityAndProofStr.Length > 0 Then
							sbAdjunctiveEligibilityAndProofStr.Append(", ")
						End If
						sbAdjunctiveEligibilityAndProofStr.Append(objMemberAdjEligibility.GetAdjunctiveIDName(objResult.ADJUNCTIVEID))
						sbAdjunctiveEligibilityAndProofStr.Append("/")
						sbAdjunctiveEligibilityAndProofStr.Append(WIC.LocalCache.Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.FoodStampID, strPROOFCODE))

					ElseIf objResult.ADJUNCTIVEID = TanfID Then
						If sbAdjunctiveEligibilityAndProofStr.Length > 0 Then
							sbAdjunctiveEligibilityAndProofStr.Append(", ")
						End If
						sbAdjunctiveEligibilityAndProofStr.Append(objMemberAdjEligibility.GetAdjunctiveIDName(objResult.ADJUNCTIVEID))
						sbAdjunctiveEligibilityAndProofStr.Append("/")
						sbAdjunctiveEligibilityAndProofStr.Append(WIC.LocalCache.Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.TANF, strPROOFCODE))

					ElseIf objResult.ADJUNCTIVEID = MedicaidID Then
						If sbAdjunctiveEligibilityAndProofStr.Length > 0 Then
							sbAdjunctiveEligibilityAndProofStr.Append(", ")
						End If
						sbAdjunctiveEligibilityAndProofStr.Append(objMemberAdjEligibility.GetAdjunctiveIDName(objResult.ADJUNCTIVEID))
						sbAdjunctiveEligibilityAndProofStr.Append("/")
						sbAdjunctiveEligibilityAndProofStr.Append(WIC.LocalCache.Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.MEDICAID, strPROOFCODE))

					ElseIf objResult.ADJUNCTIVEID = FDPIRID Then
						If sbAdjunctiveEligibilityAndProofStr.Length > 0 Then
							sbAdjunctiveEligibilityAndProofStr.Append(", ")
						End If
						sbAdjunctiveEligibilityAndProofStr.Append(objMemberAdjEligibility.GetAdjunctiveIDName(objResult.ADJUNCTIVEID))
						sbAdjunctiveEligibilityAndProofStr.Append("/")
						sbAdjunctiveEligibilityAndProofStr.Append(WIC.LocalCache.Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.FDPIR, strPROOFCODE))

					ElseIf objResult.ADJUNCTIVEID >= OtherID Then
						If sbAdjunctiveEligibilityAndProofStr.Length > 0 Then
							sbAdjunctiveEligibilityAndProofStr.Append(", ")
						End If
						sbAdjunctiveEligibilityAndProofStr.Append(objMemberAdjEligibility.GetAdjunctiveIDName(objResult.ADJUNCTIVEID))
						sbAdjunctiveEligibilityAndProofStr.Append("/")
						sbAdjunctiveEligibilityAndProofStr.Append(WIC.LocalCache.Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.OTHER, strPROOFCODE))
					End If

				Next

				' When no row produced text, the notice says None with an empty proof field.
				If sbAdjunctiveEligibilityAndProofStr.Length <= 0 Then
					oCertNoticeList(0).AdjunctiveEligibility = "None"
					oCertNoticeList(0).AdjunctiveEligibilityProof = ""
				Else
					oCertNoticeList(0).AdjunctiveEligibility = sbAdjunctiveEligibilityAndProofStr.ToString
				End If

				' The attached contact is cleared after use, so the next notice fetches it again
				' from the service.
				mParticipant.IncomeContacts(0).MemberAdjEligibilityContact = Nothing

			Else
				oCertNoticeList(0).AdjunctiveEligibility = "None"
			End If

			oCertNoticeList(0).ApplicationDate = mParticipant.Member.ApplicationDate.ToString("MM/dd/yyyy")

			'need to check to see if certification start date exists. . .
			If CDate(mParticipant.Certification.StartDate.ToShortDateString) <> Nothing Then
				oCertNoticeList(0).CertStartDate = mParticipant.Certification.EffectiveDate.ToString("MM/dd/yyyy")
			Else
				oCertNoticeList(0).CertStartDate = ""
			End If

			If CDate(mParticipant.Certification.EndDate.ToShortDateString) <> Nothing Then

				oCertNoticeList(0).CertEndDate = mParticipant.Certification.EndDate.ToString("MM/dd/yyyy")
			Else
				oCertNoticeList(0).CertEndDate = ""
			End If

			Dim sbReferredServices As New System.Text.StringBuilder()

			oFilters = New Filters()

			Dim oReferralContactListItems As New ReferralContactListItems()

			' Referrals dated on or after the certification start are listed by program name and
			' separated by ", ", for example two referrals print as "WIC Referral A, WIC Referral
			' B".
			oFilters.Add(New Filter("ReferralDate", OperatorType.GreaterThanOrEqual, mParticipant.Certification.StartDate))

			oReferralContactListItems = mParticipant.ReferralContactListItems.Search(oFilters)

			Dim intCount As Integer

			If oReferralContactListItems.Count > 0 Then
				For intCount = 0 To oReferralContactListItems.Count - 1
					sbReferredServices.Append(oReferralContactListItems(intCount).ProgramName)

					If intCount < oReferralContactListItems.Count - 1 Then
						sbReferredServices.Append(", ")
					End If
				Next

				oCertNoticeList(0).ReferredServices = sbReferredServices.ToString()
			Else
				oCertNoticeList(0).ReferredServices = ""
			End If

			oReferralContactListItems = Nothing
			oFilters = Nothing

			Dim sbReceivedServices As New System.Text.StringBuilder()
			Dim oOtherProgramContact As New OtherProgramContacts()
			Dim oClinicPrograms As New ClinicPrograms()
			Dim oAgencyPrograms As New AgencyPrograms()
			Dim oStatePrograms As New StatePrograms()

			' Statelocal selects the lookup table: "C" searches clinic programs, "A" agency
			' programs and "S" state programs, each by the contact's ProgramId. Each list is
			' cleared before its lookup, so index 0 is this contact's program.
			If mParticipant.OtherProgramContacts.Count > 0 Then
				For intCount = 0 To mParticipant.OtherProgramContacts.Count - 1
					If mParticipant.OtherProgramContacts(intCount).Statelocal = "C" Then
						oFilters = New Filters()
						oClinicPrograms.Clear()
						oFilters.Add(New Filter("ClinicProgramId", OperatorType.Equal, mParticipant.OtherProgramContacts(intCount).ProgramId))
						oLocalReference.GetData(LocalReferenceData.TableEnum.ClinicProgramsLocal, Mapping.ClinicProgramMapping.GetMappings, oClinicPrograms, oFilters, False)

						sbReceivedServices.Append(oClinicPrograms(0).ProgramName)

					ElseIf mParticipant.OtherProgramContacts(intCount).Statelocal = "A" Then
						oAgencyPrograms.Clear()
						oFilters = New Filters()
						oFilters.Add(New Filter("AgencyProgramId", OperatorType.Equal, mParticipant.OtherProgramContacts(intCount).ProgramId))
						oLocalReference.GetData(LocalReferenceData.TableEnum.AgencyProgramsLocal, Mapping.AgencyProgramMapping.GetMappings, oAgencyPrograms, oFilters, False)

						sbReceivedServices.Append(oAgencyPrograms(0).ProgramName)

					ElseIf mParticipant.OtherProgramContacts(intCount).Statelocal = "S" Then

						oStatePrograms.Clear()
						oFilters = New Filters()
						oFilters.Add(New Filter("StateProgramId", OperatorType.Equal, mParticipant.OtherProgramContacts(intCount).ProgramId))
						oLocalReference.GetData(LocalReferenceData.TableEnum.StateProgramsLocal, Mapping.StateProgramMapping.GetMappings, oStatePrograms, oFilters, False)

						sbReceivedServices.Append(oStatePrograms.Item(0).ProgramName)

					End If

					If intCount < mParticipant.OtherProgramContacts.Count - 1 Then
						sbReceivedServices.Append(", ")
					End If

				Next
				oCertNoticeList(0).RecievedServices = sbReceivedServices.ToString()

			Else
				oCertNoticeList(0).RecievedServices = ""
			End If

			Dim oRiskFactorReferences As RiskFactorReferences
			oRiskFactorReferences = New RiskFactorReferences()

			oFilters = New Filters()
			oFilters.Add(New Filter("WICSTATUS", OperatorType.Equal, mParticipant.Member.WicStatusCode))
			' Risk factor references are loaded once for the member's WIC status and then searched
			' in memory for each certification risk factor.
			oLocalReference.GetData(LocalReferenceData.TableEnum.RiskFactorReferencesLocal, Mapping.RiskFactorReferenceMapping.GetMappings, oRiskFactorReferences, oFilters, False)

			Dim sbRiskFactors As New System.Text.StringBuilder()

			oFilters = New Filters()
			' One filter object is reused, and its value is replaced with each risk factor code
			' inside the loop.
			oFilters.Add(New Filter("RiskFactorCode", OperatorType.Equal, ""))

			For intCount = 0 To mParticipant.CertificationRiskFactors.Count - 1
				oFilters.Item(0).Value = mParticipant.CertificationRiskFactors(intCount).RiskFactorCode
				Dim oRiskFactorRef As RiskFactorReferences = oRiskFactorReferences.Search(oFilters)
				' Codes with no reference entry are skipped, so separators appear only between
				' descriptions that are actually printed.
				If oRiskFactorRef.Count > 0 Then
					If sbRiskFactors.Length > 0 Then
						sbRiskFactors.Append(", ")
					End If

					sbRiskFactors.Append(oRiskFactorRef(0).Description)
				End If
			Next
			oCertNoticeList(0).Riskfactors = sbRiskFactors.ToString()

			Dim msReport As MailMergeEngine = New MailMergeEngine

			' Printer and template errors are caught here and shown in a message box, so they do
			' not reach the outer HandleException.
			Try
				Dim sPrinter As String = String.Empty
				Dim oPrtSetting As New WIC.Shared.Settings.PrinterSetting()

				oPrtSetting = frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.Report)

				If (oPrtSetting Is Nothing) Then
					' With no report printer configured for the workstation, nothing is merged;
					' the message box below shows this text.
					Throw New ApplicationException("No printer has been specified for this workstation.")
				End If

				msReport.PrinterName = oPrtSetting.PrinterName
				msReport.PrinterTrayID = frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.Report)
				' Templates are read from a Templates folder beside the application's base
				' directory, one level up from it.
				msReport.TemplatePath = System.AppDomain.CurrentDomain.BaseDirectory() & "..\Templates\"

				If mParticipant.Household.LanguagePreferenceCode = Spanish Then
					msReport.DocumentFilename = "CertNotice_Spanish.doc"
				Else
					msReport.DocumentFilename = "CertNotice.doc"
				End If

				' The merged document is not kept; OutputPath points to the user's Temp folder as
				' working space for the merge engine.
				msReport.SaveOuptut = False
				msReport.OutputPath = System.Environment.GetEnvironmentVariable("Temp") & "\"

				Dim oMergeCertNoticeMapping As New MailMergeCertNoticeMapping()

				' The mapping binds the one-item list to the template's merge fields before
				' CreateReport prints it.
				oMergeCertNoticeMapping.DataSource = oCertNoticeList
				msReport.CreateReport(oMergeCertNoticeMapping)

			Catch exp As Exception
				MsgBox(exp.Message)
			End Try
			msReport = Nothing

		Catch exp As Exception
			HandleException(exp, Me.Text)
		Finally
			If Not oCertNoticeList Is Nothing Then
				oCertNoticeList = Nothing
			End If
			Cursor = Cursors.Default
		End Try

	End Sub

	''' <summary>
	''' Formats a length for the notice. For example, 30 and 4 give "30 4/8 inches " and 30 and 0
	''' give "30 inches ", both with a trailing space.
	''' </summary>
	Private Function GetStature(ByVal LengthInches As Integer, ByVal LengthEighths As Integer) As String

		Dim sStature As String = String.Empty

		Try
			If LengthEighths > 0 Then

				sStature = LengthInches.ToString() & " " & LengthEighths.ToString() & "/8 inches "
			Else
				sStature = LengthInches.ToString() & " inches "
			End If

		Catch errException As Exception
			HandleException(errException, Me.Text)

		End Try

		Return sStature
	End Function

	''' <summary>
	''' Loads every cached location and keeps those whose UserId equals the current staff member's
	''' name. It then returns the AgencyName of the first one with the given agencyId, or an empty
	''' string when none matches or an error is handled.
	''' </summary>
	Private Function GetAgencyName(ByVal agencyId As String) As String

		Dim sAgencyName As String = String.Empty

		Dim oSecurityMgr As New SecurityManager
		Dim sCurrentUserId As String = ApplicationManager.CurrentStaffMember.Identity.Name
		Dim oLocations As New Locations
		Dim oLocalReference As New LocalReferenceData()
		Dim oFilters As New Filters()
		Dim oActiveLocations As Locations

		Try

			oLocalReference.GetData(LocalReferenceData.TableEnum.LocationsLocal, WIC.Security.Mapping.LocationMapping.GetMappings, oLocations, Nothing, False)
			oFilters.Add(New Filter("UserId", OperatorType.Equal, sCurrentUserId))

			oActiveLocations = oLocations.Search(oFilters)

			oLocalReference = Nothing
			oFilters = Nothing

			Dim oLocation As WIC.Security.Location
			For Each oLocation In oActiveLocations
				If oLocation.AgencyId = agencyId Then
					sAgencyName = oLocation.AgencyName
					Exit For
				End If
			Next


		Catch errException As Exception
			HandleException(errException, Me.Text)
		Finally
			oSecurityMgr = Nothing
			oActiveLocations = Nothing
		End Try

		Return sAgencyName

	End Function

	''' <summary>
	''' Shows the certification end date computed by Participant.DetermineCertEndDate, taking into
	''' account whether this is a recertification. CertifyApplicant later reads this label text back
	''' as the end date to save, so this must run first.
	''' </summary>
	Private Sub DisplayCertEndDate()

		Dim oCertEndDate As Date

		' get the cert end date
		Participant.DetermineCertEndDate(oCertEndDate, InRecertification)

		lblCertDueDateVal.Text = oCertEndDate.ToShortDateString

	End Sub

	''' <summary>
	''' Saves the new certification in a fixed order. The old certification is closed, the member is
	''' updated and saved with the participant, and the ids assigned on save are then used for risk
	''' factors, the initial contact and mid-certification records. Errors in the mid-certification
	''' and batch-issuance steps are reported through HandleException after the participant has
	''' already been saved.
	''' </summary>
	Private Sub CertifyApplicant()

		' The effective date is today and the end date is based on the category
		' The start date is set to the effective date when the record is saved
		Participant.Certification.EndDate = lblCertDueDateVal.Text
		Participant.Certification.EffectiveDate = Today

		Participant.Certification.AgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
		Participant.Certification.ClinicId = ApplicationManager.CurrentStaffMember.Location.ClinicId

		Dim oInitialContact As InitialContact
		Dim oInitialContacts As InitialContacts

		' A positive CertificationId means the member already has a certification, which is
		' fetched and closed as of today if it is valid.
		If Participant.Member.CertificationId > 0 Then
			' Get the old certification record
			Dim oOldCertification As Certification = ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(Participant.Member.CertificationId)

			If Not oOldCertification Is Nothing Then

				If oOldCertification.IsValid Then

					' Change the end date of the old certification
					If oOldCertification.WicStatusCode = Enums.WicStatusCode.Pregnant AndAlso _
						mParticipant.Certification.WicStatusCode <> Enums.WicStatusCode.Pregnant AndAlso _
						mParticipant.Certification.PregnancyId > 0 Then

						' Moving from pregnant to another category with a pregnancy on record
						' terminates the old certification today with reason code "J". Every other
						' change simply end-dates it today.
						oOldCertification.TerminationReasonCode = "J"
						oOldCertification.TerminationDate = Date.Today

					Else
						oOldCertification.EndDate = Date.Today
					End If

					ServiceAgents.Instance.ParticipantServicesAgent.SaveCertification(oOldCertification)
					oOldCertification = Nothing
				End If
			End If
		End If

		' The member record is updated to match the new certification. Termination and
		' ineligibility-notice flags are reset to false and MinValue dates so the member appears
		' actively certified.
		Participant.Member.CertStartDate = Participant.Certification.StartDate
		Participant.Member.HasValidCertification = True
		Participant.Member.CertDueDate = lblCertDueDateVal.Text
		Participant.Member.PendingCertificationId = 0
		Participant.Member.CertificationId = Participant.Certification.CertificationId
		Participant.Member.CategoricalIneligibilityDate = GetCategoricalIneligibilityDate()
		Participant.Member.IsTerminated = False
		Participant.Member.TerminatedDate = Date.MinValue
		Participant.Member.IneligibilityNoticeIsQueued = False
		Participant.Member.IneligibilityNoticeQueuedDate = Date.MinValue
		Participant.Member.WicStatusCode = Participant.Certification.WicStatusCode

		' Update the Member Pregnancy id
		If Participant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant Then
			' Pregnant members have the certification linked to the current pregnancy before
			' saving.
			Participant.Certification.PregnancyId = Participant.Pregnancy.PregnancyId
		End If

		If Participant.Member.PendingProofBenefitIssued = True Then
			Participant.Member.PendingProofBenefitIssued = False
		End If

		' The saved participant returned by the service replaces the local one. Without this, the
		' calls below would use ids such as CertificationId from before the save.
		Participant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(Participant)

		Participant.CertificationRiskFactors = ServiceAgents.Instance.ParticipantServicesAgent.GetCertificationRiskFactors(Participant.Certification.CertificationId)

		' The first high-risk factor marks both the certification and the member as high risk and
		' saves each one. The loop then exits, so at most one pair of saves happens.
		For Each oRiskFactor As RiskFactor In Participant.CertificationRiskFactors
			If oRiskFactor.IsHighRisk Then
				Participant.Certification.IsHighRisk = True
				Participant.Certification = ServiceAgents.Instance.ParticipantServicesAgent.SaveCertification(Participant.Certification)
				Participant.Member.IsHighRisk = True
				Participant.Member = ServiceAgents.Instance.ParticipantServicesAgent.SaveMember(Participant.Member)
				Exit For
			End If
		Next

		'   Update InitialContactID
		oInitialContacts = New InitialContacts()
		oInitialContact = New InitialContact()
		oInitialContacts = ServiceAgents.Instance.ParticipantServicesAgent.GetInitialContacts(Participant.Member.StateWicId)

		If Not oInitialContacts Is Nothing Then
			If (oInitialContacts.Count > 0) Then

				' Set up for database updates
				Dim Dx As Translator = New Translator()

				' Only the first initial contact returned for the StateWicId is linked to the new
				' certification.
				oInitialContact = oInitialContacts(0)
				oInitialContact.CertificationID = Participant.Certification.CertificationId

				' Update the Initialcontact table
				oInitialContact = ServiceAgents.Instance.ParticipantServicesAgent.SaveInitialContact(oInitialContact)
			End If
		End If

		'   Create MCAs
		Dim iNumOfMonths As Integer = 6
		' Mid-certification records are created only when the business rule enables them, and the
		' rules depend on the certification's category.
		Try

			If BusinessRules.IsCreateMCAs Then

				If Participant.Certification.WicStatusCode = Enums.WicStatusCode.Infant Then

					Dim dtDateToCheck As DateTime

					dtDateToCheck = Participant.Member.DateOfBirth.AddYears(1)

					' An infant recertified within the 30 days before the first birthday gets a
					' record due at six months, flagged True. This applies when the member has
					' more than one certification, early infant recertification is allowed, and
					' infant certifications last longer than six months.
					If Not Participant.Certifications Is Nothing AndAlso Participant.Certifications.Count > 1 _
						AndAlso BusinessRules.InfantReCertBefore1stBirthday _
						AndAlso BusinessRules.InfantCertLength > SixMonths _
						AndAlso Date.Today >= dtDateToCheck.AddDays(-30) _
						AndAlso Date.Today < dtDateToCheck Then

						ServiceAgents.Instance.ParticipantServicesAgent.CreateMidCertificationRecord(Participant.Certification.CertificationId, _
							SixMonths, ApplicationManager.CurrentStaffMember.Identity.Name, Date.Now.ToString, Common.Utilities.GetMachineId, True)

					ElseIf DateAndTime.DateDiff(DateInterval.Month, Participant.Certification.EffectiveDate, _
						Participant.Certification.EndDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > iNumOfMonths Then

						' For other infant certifications, a span of more than six months gets a
						' record due after the rule-defined number of months.
						ServiceAgents.Instance.ParticipantServicesAgent.CreateMidCertificationRecord(Participant.Certification.CertificationId, _
							BusinessRules.GetInfantMCADueInMonths, ApplicationManager.CurrentStaffMember.Identity.Name, Date.Now.ToString, Common.Utilities.GetMachineId, False)
					End If

				ElseIf Participant.Certification.WicStatusCode = Enums.WicStatusCode.Child OrElse Participant.Certification.WicStatusCode = Enums.WicStatusCode.BreastFeeding Then

					' DateDiff by month counts month boundaries between the effective and end
					' dates. A twelve-month certification gives 12, which is more than 6, so a
					' record due at six months is created; a six-month one gives 6 and gets none.
					If DateAndTime.DateDiff(DateInterval.Month, Participant.Certification.EffectiveDate, _
						Participant.Certification.EndDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > iNumOfMonths Then

						ServiceAgents.Instance.ParticipantServicesAgent.CreateMidCertificationRecord(Participant.Certification.CertificationId, _
							iNumOfMonths, ApplicationManager.CurrentStaffMember.Identity.Name, Date.Now.ToString, Common.Utilities.GetMachineId, False)
					End If

				End If

			End If

			' Under batch issuance, the household's pending batch issue is re-resolved now that
			' the member holds a valid certification.
			If BusinessRules.UsesBatchIssuance Then
				Dim oBenefitValidatorSP As New WIC.Windows.FoodInstruments.BenefitValidatorSp
				oBenefitValidatorSP.UpdateBatchIssueResolution(Participant.Member.AgencyId, Participant.Member.ClinicId, Participant.Member.HouseholdId)
			End If

		Catch exp As Exception
			HandleException(exp, Me.Text)
		End Try

	End Sub

	''' <summary>
	''' Expects an empty string or at least ten digits. For example, 1234567890 becomes 123-456-7890
	''' and an empty value becomes an empty string. Any exception is rethrown to the caller.
	''' </summary>
	Private Function FormatTelephone(ByVal telephone As String) As String

		Dim sTelephone As String

		Try
			Dim stringBuilder As StringBuilder = New StringBuilder
			If telephone.Length > 0 Then
				stringBuilder.Append(telephone.Substring(0, 3) & "-" & telephone.Substring(3, 3) & "-" & telephone.Substring(6, 4))
			End If
			sTelephone = stringBuilder.ToString()
		Catch exp As Exception
			Throw exp
		End Try

		Return sTelephone

	End Function

	''' <summary>
	''' Works out when the member stops being eligible in the new certification's category. Infants
	''' and children stop five years after birth, breastfeeding one year after delivery,
	''' non-breastfeeding six months after delivery, and pregnant 42 days after the expected
	''' delivery. Any other category, or a missing postpartum or pregnancy record, leaves
	''' Date.MinValue.
	''' </summary>
	Private Function GetCategoricalIneligibilityDate() As Date

		'   Determine categorical ineligibility date
		Dim dtInGridDate As Date

		' The case is chosen by comparing the names of the enum values as strings.
		Select Case mParticipant.Certification.WicStatusCode.ToString
			Case Enums.WicStatusCode.Infant.ToString, Enums.WicStatusCode.Child.ToString
				dtInGridDate = Participant.Member.DateOfBirth.AddYears(5)
			Case Enums.WicStatusCode.BreastFeeding.ToString
				If Not Participant.Postpartum Is Nothing Then
					dtInGridDate = Participant.Postpartum.ActualDeliveryDate.AddYears(1)
				End If
			Case Enums.WicStatusCode.NonBreastFeeding.ToString
				If Not Participant.Postpartum Is Nothing Then
					dtInGridDate = Participant.Postpartum.ActualDeliveryDate.AddMonths(6)
				End If
			Case Enums.WicStatusCode.Pregnant.ToString
				If Not Participant.Pregnancy Is Nothing Then
					dtInGridDate = Participant.Pregnancy.ExpectedDeliveryDate.AddDays(42)
				End If
		End Select

		'If the rule is set, the date is moved to the last day of its month
		If LocalCache.BusinessRules.CanCertifyTillEOM AndAlso dtInGridDate <> Date.MinValue Then
			' For example, a date on the 10th of a 30-day month becomes the 30th. A MinValue date,
			' meaning no date was found, is left unchanged.
			dtInGridDate = New Date(dtInGridDate.Year, dtInGridDate.Month, Date.DaysInMonth(dtInGridDate.Year, dtInGridDate.Month))
		End If

		Return dtInGridDate
	End Function

#End Region

#Region " Event Handlers "

	''' <summary>
	''' Prepares the dialog from the participant set by the caller, so Participant must already be
	''' assigned.
	''' </summary>
	Private Sub frmCertifyApplicant_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		Try
			Cursor = Cursors.WaitCursor

			' Initialize help provider
			HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"

			' Set up the screen
			lblPriorityVal.Text = mParticipant.Certification.AssignedPriorityCode
			lblPriorityVal.ForeColor = System.Drawing.SystemColors.Highlight
			lblCertDueDateVal.ForeColor = System.Drawing.SystemColors.Highlight
			Me.Text = FormTitle

			' Check if Schedule Appointment is allowed
			If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Write, WIC.Security.FeatureTypeEnum.Appointment) Then

				' The scheduling checkbox starts checked and editable only for staff with write
				' access to appointments; otherwise it is unchecked and locked.
				chkScheduleAppt.Checked = True
				chkScheduleAppt.Enabled = True

			Else

				chkScheduleAppt.Checked = False
				chkScheduleAppt.Enabled = False

			End If

			' Computes and shows the due date that CertifyApplicant will later save.
			DisplayCertEndDate()

			' When notices print automatically, the checkbox is hidden and its existing checked
			' state still decides whether OK prints.
			If LocalCache.BusinessRules.GetCertNoticeAutomaticPrintValue = "Y" Then
				chkGenerateCertNotice.Visible = False
			End If

		Catch exp As Exception
			HandleException(exp, Me.Text)
		Finally
			Cursor = Cursors.Default
		End Try

	End Sub

	''' <summary>
	''' Certifies the applicant and then runs the optional follow-up steps in order: issuance,
	''' scheduling, notice and staff task statistics. The dialog result is set to OK only if every
	''' step is reached without leaving early.
	''' </summary>
	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

		Cursor = Cursors.WaitCursor

		Dim frmAppointmentsToSchedule As New Windows.Calendar.frmAppointmentsToSchedule()

		Try
			Dim oPrtSetting As New WIC.Shared.Settings.PrinterSetting()
			Dim oSettingsManager As New WIC.Shared.Settings.SettingsManager
			Dim oUserSettings As New WIC.Shared.Settings.UserSettings
			Dim errPrinter As Boolean = False
			Dim strMsg As String
			Dim dsLocks As DataSet
			Dim eHouseholdLockStatus As HouseholdLockEnum

			' The button is disabled while saving to block a second click; Finally re-enables it.
			btnOK.Enabled = False

			'Get Printer Settings
			oUserSettings = oSettingsManager.GetSettings(System.Threading.Thread.CurrentPrincipal.Identity.Name)

			'Check to see what the printer settings are.  
			'determines if the user is prompted for a printer.
			oPrtSetting = oUserSettings.DefaultSettings.GetPrinterSetting(WIC.Shared.Settings.PrinterType.Report)

			' The printer counts as unusable when there is no setting, when the name is "[None]",
			' or when HasValidPrinter reports no valid report printer.
			If oPrtSetting Is Nothing OrElse (oPrtSetting.PrinterName = "[None]" Or Not oUserSettings.DefaultSettings.PrinterSettings.HasValidPrinter(WIC.Shared.Settings.PrinterType.Report)) Then
				errPrinter = True
			End If

			'Need to test for bad printer or no printer specifed.
			If errPrinter And chkGenerateCertNotice.Checked Then

				' The printer prompt appears only when a notice is requested. A new choice is
				' saved and re-read, and errPrinter clears only if the re-read setting is valid.
				' Declining keeps errPrinter True, so certification goes ahead without printing.
				Dim errMessage As String
				errMessage = "No document printer has been selected.  Do you want to select a document printer and continue printing the certification notice?"
				If MsgBox(errMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then


					Dim frmSetPrinter As New frmDefaultPrinters()
					frmSetPrinter.PrinterSettings = oUserSettings.DefaultSettings.PrinterSettings
					If frmSetPrinter.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
						errPrinter = False
						oUserSettings.DefaultSettings.PrinterSettings = frmSetPrinter.PrinterSettings
						oSettingsManager.SaveSettings(oUserSettings)
						'get new printer settings
						oUserSettings = oSettingsManager.GetSettings(System.Threading.Thread.CurrentPrincipal.Identity.Name)

						oPrtSetting = oUserSettings.DefaultSettings.GetPrinterSetting(WIC.Shared.Settings.PrinterType.Report)

						If oPrtSetting Is Nothing OrElse (oPrtSetting.PrinterName = "[None]" Or Not oUserSettings.DefaultSettings.PrinterSettings.HasValidPrinter(WIC.Shared.Settings.PrinterType.Report)) Then
							errPrinter = True
						End If

					End If
					frmSetPrinter.Dispose()

				End If
			End If

			' Certification runs whatever the printer outcome, and before issuance, scheduling and
			' printing, all of which use the saved participant.
			CertifyApplicant()

			' Check if invoked from FI Wizard
			If IsInvokedFromIssueChecks Then

				Dim isLockDetermined As Boolean = False

				' The loop repeats until the lock state is resolved or the user cancels.
				While Not isLockDetermined

					dsLocks = ServiceAgents.Instance.ParticipantServicesAgent.CheckForHouseholdLock(Participant.Member.HouseholdId, Participant.Member.StateWicId, ApplicationManager.CurrentStaffMember.Identity.Name, System.Environment.MachineName)

					' No lock row, or an unlocked row with no benefit-issue time, means nobody
					' holds the lock. An unlocked row with an issue time means benefits were
					' issued, and a row that is still locked means someone holds it.
					If dsLocks.Tables(0).Rows.Count = 0 Then

						eHouseholdLockStatus = HouseholdLockEnum.NoOneHasLock

					Else
						If IsDBNull(dsLocks.Tables(0).Rows(0)("UnlockedDttm")) Then

							eHouseholdLockStatus = HouseholdLockEnum.CurrentUserHasLock

						Else

							If IsDBNull(dsLocks.Tables(0).Rows(0)("BenefitsIssuedDttm")) Then

								eHouseholdLockStatus = HouseholdLockEnum.NoOneHasLock

							Else

								eHouseholdLockStatus = HouseholdLockEnum.BenefitsIssued
							End If

						End If

					End If

					Select Case eHouseholdLockStatus

						Case HouseholdLockEnum.NoOneHasLock

							isLockDetermined = True

						Case HouseholdLockEnum.CurrentUserHasLock

							' Lock applied by a different user, must not be unlocked
							Dim sLockedBy As String = dsLocks.Tables(0).Rows(0)("LockedBy").ToString
							Dim sStateWicId As String = dsLocks.Tables(0).Rows(0)("StateWicId").ToString
							Dim sMachineId As String = dsLocks.Tables(0).Rows(0)("MachineId").ToString
							Dim MsgboxRes As MsgBoxResult


							strMsg = "This household is temporarily locked because user ('" & sLockedBy & "') is " & vbCrLf & "in the process of issuing benefits to member '" & sStateWicId & "'."

							' Retry queries the lock again. Cancel leaves the handler without
							' setting DialogResult, although the certification has already been
							' saved.
							MsgboxRes = MsgBox(strMsg, MsgBoxStyle.RetryCancel, Me.Text)

							If MsgboxRes = MsgBoxResult.Cancel Then

								Exit Sub

							End If

						Case HouseholdLockEnum.BenefitsIssued

							' Benefits have already been issued to this member
							mParticipant.Member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(mParticipant.Member.StateWicId)

							' After the member is reloaded to reflect the issued benefits, the
							' flow continues to open issuance.
							isLockDetermined = True

						Case Else

							strMsg = "An error occurred attempting to determine if the Household is locked." & vbCrLf & _
							"Please close the Participant Folder and try again."

							MsgBox(strMsg, MsgBoxStyle.OkOnly, Me.Text)

							Exit Sub

					End Select
				End While

				' Issuance opens for the participant's household. A successful dialog reloads the
				' member so later steps see the updated benefits.
				Dim oIssueChecks As New frmChecksIssuance(mServiceSite, mParticipant.Household.HouseholdId, mParticipant.StateWicId)

				' When the issuance form fails to load it is never shown, and the household lock
				' is released below.
				If oIssueChecks.LoadOK Then

					If oIssueChecks.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
						mParticipant.Member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(mParticipant.Member.StateWicId)
					End If

				Else
					' Do not leave household locked
					ServiceAgents.Instance.ParticipantServicesAgent.UnlockHousehold(mParticipant.Member.HouseholdId, False)

				End If
				oIssueChecks.Dispose()
			End If

			' Check if Schedule Appointment was requested
			IsScheduleAppointment = chkScheduleAppt.Checked

			' The appointment list opens for the member's household after issuance, if scheduling
			' was requested.
			If IsScheduleAppointment Then

				frmAppointmentsToSchedule.StateWicId = mParticipant.Member.StateWicId
				frmAppointmentsToSchedule.HouseHoldId = mParticipant.Member.HouseholdId
				frmAppointmentsToSchedule.ShowDialog()

			End If

			'Generate certification notice if requested
			If chkGenerateCertNotice.Checked = True Then
				' The notice prints only when it was requested and a valid printer is known;
				' otherwise it is skipped without a message.
				If Not errPrinter Then
					PrintCertificationNotice()
				End If
			End If
			'Records the completed certification for the staff task statistics in clinic management
			ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(StaffTask.CertificationsCompleted, 1)
			' Setting DialogResult closes this modal form with OK. The early Exit Sub paths leave
			' it open with no result.
			DialogResult = System.Windows.Forms.DialogResult.OK

		Catch exp As Exception
			Me.HandleException(exp, Me.Text)

		Finally
			Cursor = Cursors.Default
			btnOK.Enabled = True
			' The appointments form is created before Try, so Finally can always dispose it,
			' whether or not it was shown.
			frmAppointmentsToSchedule.Dispose()
		End Try

	End Sub

	''' <summary>
	''' Closes the form with Cancel and saves nothing.
	''' </summary>
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		DialogResult = System.Windows.Forms.DialogResult.Cancel
		Close()
	End Sub

#End Region

End Class
