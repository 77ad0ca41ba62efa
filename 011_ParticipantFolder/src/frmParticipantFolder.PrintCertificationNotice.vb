' Builds a single-record certification notice for the participant in mParticipant and prints it
' through a mail-merge template on the workstation's report printer. PrintCertificationNotice
' fills one CertificationNoticeListItem field by field from several sources: the signed-in staff
' profile, cached reference tables read through LocalReferenceData with Filters, dictionary
' descriptions, and the participant's income, anthropometric, bloodwork, referral, program and
' risk-factor collections. Measurements and blood results are first matched to the current
' certification period, and CdcStatisticsCalculator then derives growth percentages and BMI from
' them. IncomeContacts is replaced from the service, and an adjunctive eligibility contact is
' attached to the latest income contact only while it is read. Errors while gathering data go to
' HandleException, printing errors go to a message box, and the cursor is restored in every case.
#Region " Imports "

Imports System.Collections.Generic
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.LocalCache
Imports WIC.LocalCache.Dictionary
Imports WIC.Shared.Security.ApplicationManager
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Windows.Participant.ParticipantTelephone
Imports WIC.Windows.Participant.Immunizations
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Windows.Participant.Notes
Imports WIC.Windows.Participant.UnderScrenedReasons
Imports WIC.Charting
Imports WIC.Common.Enums
Imports WIC.Windows.Common.PleaseWait
Imports WIC.CertGuidedScript

#End Region


Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Instance Methods"
    ''' <summary>
    ''' Expects mParticipant and its Member, Household and Certification to be loaded already,
    ''' because they are read without null checks. The wait cursor set here is reset in the outer
    ''' Finally whether the notice prints or not.
    ''' </summary>
    Public Sub PrintCertificationNotice()
        Me.Cursor = Cursors.WaitCursor
        Dim InfoList As New CertificationNoticeListItems

        Try

            ' The notice is one record, and every assignment below targets Item(0), so this Add
            ' has to run before the With block reads that index.
            InfoList.Add(New CertificationNoticeListItem)

            With InfoList

                Dim AppManager As New WIC.Shared.Security.ApplicationManager
                Dim objState As New StateProfile
                Dim objProfile As New WIC.Security.UserProfile
                Dim strProgramName As String

                ' The report heading from the local business rules is printed as the program name,
                ' beside the machine name of the workstation producing the notice.
                strProgramName = WIC.LocalCache.BusinessRules.GetReportHeading

                .Item(0).SystemName = Environment.MachineName
                .Item(0).ProgramName = strProgramName


                ' staff member username
                Dim wicUser As IUser = WicServicesAgent.Instance.SecurityServicesAgent().GetUser(AppManager.CurrentStaffMember.Identity.Name)

                ' The signed-in staff member is resolved in two service calls, identity name to
                ' IUser and then UserId to profile; if either returns Nothing, UserName is simply
                ' left unset.
                If wicUser IsNot Nothing Then

                    objProfile = WicServicesAgent.Instance.SecurityServicesAgent().GetUserProfile(wicUser.UserId)

                    If objProfile IsNot Nothing Then


                        ' Names follow one pattern throughout: first, middle initial with a
                        ' period, last, giving "FIRST M. LAST", or "FIRST LAST" when the initial
                        ' is empty, so no stray period or double space appears.
                        If objProfile.MiddleInitial <> "" Then
                            .Item(0).UserName = objProfile.FirstName & " " & objProfile.MiddleInitial & ". " & objProfile.LastName
                        Else
                            .Item(0).UserName = objProfile.FirstName & " " & objProfile.LastName
                        End If

                    End If
                End If

                ' date
                .Item(0).DocDate = Today.ToString("MM/dd/yyyy")
                ' ToLongTimeString follows the current culture, while DocDate above is forced to
                ' MM/dd/yyyy regardless of culture.
                .Item(0).DocTime = Now.ToLongTimeString


                ' The application manager is needed only to read the current staff identity above,
                ' so it is dropped before the participant lookups begin.
                AppManager = Nothing

                ' One LocalReferenceData instance serves every cached-table lookup below, each
                ' paired with a fresh Filters set and a mapping for the target collection.
                Dim LocalData As New LocalReferenceData

                ' participant name
                If mParticipant.Member.MiddleInitial <> "" Then
                    .Item(0).ParticipantName = mParticipant.Member.FirstName & " " & mParticipant.Member.MiddleInitial & ". " & mParticipant.Member.LastName
                Else
                    .Item(0).ParticipantName = mParticipant.Member.FirstName & " " & mParticipant.Member.LastName
                End If


                ' staff member name
                .Item(0).StaffMember = mParticipant.Member.UserProfileId
                ' StaffMember has just been set to the raw UserProfileId as a fallback; the new
                ' profile here is replaced immediately by the service result, and the formatted
                ' name overwrites the id only when a profile is found.
                objProfile = New WIC.Security.UserProfile
                objProfile = WicServicesAgent.Instance.SecurityServicesAgent().GetUserProfile(mParticipant.Member.UserProfileId)


                If objProfile IsNot Nothing Then


                    If objProfile.MiddleInitial <> "" Then
                        .Item(0).StaffMember = objProfile.FirstName & " " & objProfile.MiddleInitial & ". " & objProfile.LastName
                    Else
                        .Item(0).StaffMember = objProfile.FirstName & " " & objProfile.LastName
                    End If
                End If


                ' agency
                ' get agency
                Dim objAgencies As New WIC.Utilities.Agencies
                ' Filters are combined with ComparerType.And, so every filter added to one set
                ' must match for a row to be returned.
                Dim filters As New Filters

                ' Agency is looked up by the member's AgencyId, and Item(0) is read below with no
                ' count check, so the cached Agency table is expected to hold that id.
                filters.Add(New Filter("AgencyId", OperatorType.EqualTo, mParticipant.Member.AgencyId), ComparerType.And)

                LocalData.GetData(LocalReferenceData.TableEnum.Agency, _
                                  WIC.Utilities.Mapping.AgencyMapping.GetMappings(), _
                                  objAgencies, _
                                  filters, _
                                  False _
                                 )
                .Item(0).AgencyId = objAgencies.Item(0).AgencyId
                .Item(0).AgencyName = objAgencies.Item(0).Name
                objAgencies = Nothing


                ' clinic
                ' get clinic
                Dim objClinic As New WIC.Utilities.ServiceSites
                ' A fresh Filters object keeps the agency-only filter from carrying over; the
                ' clinic row is narrowed by both AgencyId and ServiceSiteId, the latter taken from
                ' the member's ClinicId.
                filters = New Filters

                filters.Add(New Filter("AgencyId", OperatorType.EqualTo, mParticipant.Member.AgencyId), ComparerType.And)
                filters.Add(New Filter("ServiceSiteId", OperatorType.EqualTo, mParticipant.Member.ClinicId), ComparerType.And)

                LocalData.GetData(LocalReferenceData.TableEnum.ServiceSite, _
                                  WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, _
                                  objClinic, _
                                  filters, _
                                  False _
                                 )
                .Item(0).ServiceSiteId = objClinic.Item(0).ServiceSiteId
                .Item(0).ServiceSiteName = objClinic.Item(0).Name
                objClinic = Nothing

                ' state wic id
                .Item(0).StateWicId = mParticipant.Member.StateWicId
                ' Identifiers are copied as stored, and the address block that follows uses the
                ' household's mailing fields rather than any residential address.
                .Item(0).HouseholdId = mParticipant.Member.HouseholdId

                .Item(0).Address = mParticipant.Household.MailAddress
                .Item(0).City = mParticipant.Household.MailCity
                .Item(0).StateCode = mParticipant.Household.MailState

                ' An empty ZIP leaves the field unset. A longer value is split after five
                ' characters, e.g. "123456789" becomes "12345-6789"; five or fewer characters are
                ' printed as they are.
                If mParticipant.Household.MailZip <> "" Then

                    If mParticipant.Household.MailZip.Length > 5 Then
                        .Item(0).ZipCode = mParticipant.Household.MailZip.Substring(0, 5) & "-" & mParticipant.Household.MailZip.Substring(5, 4)
                    Else
                        .Item(0).ZipCode = mParticipant.Household.MailZip
                    End If

                End If

                .Item(0).Telephone = FormatTelephone(mParticipant.Household.Telephone1)

                ' Codes are turned into printable text through the cached dictionary category that
                ' matches each field, here the gender category keyed by GenderCode.
                .Item(0).Gender = WIC.LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.Gender, mParticipant.Member.GenderCode, False)

                ' wic category
                Dim objList As New WIC.Common.WicStatuses
                ' The WIC category text comes from the WicStatuses table filtered by the member's
                ' status code, and objList(0) is read without a count check, so the code must
                ' exist in the cache.
                filters = New Filters

                ' retrieve based on code
                filters.Add(New Filter("WICSTATUS", OperatorType.EqualTo, mParticipant.Member.WicStatusCode), ComparerType.And)

                LocalData.GetData(LocalReferenceData.TableEnum.WicStatuses, _
                                 WIC.Common.Mapping.WicStatusMapping.GetMappings, _
                                 objList, _
                                 filters, _
                                 False _
                                 )
                .Item(0).WicCategory = objList(0).Description
                objList = Nothing


                ' assigned priority
                .Item(0).Priority = mParticipant.Certification.AssignedPriorityCode


                ' ethnicity 
                Dim objRaces As New WIC.Common.RaceEthnicityListItems

                ' An empty race/ethnicity code skips the lookup entirely; a code with no matching
                ' row also prints blank instead of failing.
                If mParticipant.Member.RaceEthnicityCode <> "" Then
                    filters = New Filters()

                    ' retrieve based on code
                    filters.Add(New Filter("WICRACEETHNICITYCD", OperatorType.EqualTo, mParticipant.Member.RaceEthnicityCode), ComparerType.And)

                    LocalData.GetData(LocalReferenceData.TableEnum.RaceEthnicity, _
                                     WIC.Common.Mapping.RaceEthnicityListItemMapping.GetMappings, _
                                     objRaces, _
                                     filters, _
                                     False _
                                     )
                    If objRaces.Count > 0 Then
                        .Item(0).RaceEthnicity = objRaces.Item(0).WicRaceDescription
                    Else
                        .Item(0).RaceEthnicity = ""
                    End If

                    objRaces = Nothing
                Else
                    .Item(0).RaceEthnicity = ""
                End If


                ' migrant
                .Item(0).Migrant = IIf(mParticipant.Household.IsMigrant, "Yes", "No")


                ' homeless
                .Item(0).Homeless = IIf(mParticipant.Household.IsHomeless, "Yes", "No")


                ' participant dob
                .Item(0).DateOfBirth = mParticipant.Member.DateOfBirth.ToString("MM/dd/yyyy")

                ' ar name

                If mParticipant.Household.AuthRepMiddleInitial <> "" Then
                    ' The authorized and alternate representatives use the same name pattern; when
                    ' every part is empty the field becomes a single space.
                    .Item(0).AuthRepName = mParticipant.Household.AuthRepFirstName & " " & mParticipant.Household.AuthRepMiddleInitial & ". " & mParticipant.Household.AuthRepLastName
                Else
                    .Item(0).AuthRepName = mParticipant.Household.AuthRepFirstName & " " & mParticipant.Household.AuthRepLastName
                End If


                ' alt name 1
                If mParticipant.Household.AltRep1MiddleInitial <> "" Then
                    .Item(0).AltAuthRepName1 = mParticipant.Household.AltRep1FirstName & " " & mParticipant.Household.AltRep1MiddleInitial & ". " & mParticipant.Household.AltRep1LastName
                Else
                    .Item(0).AltAuthRepName1 = mParticipant.Household.AltRep1FirstName & " " & mParticipant.Household.AltRep1LastName
                End If


                ' alt name 2
                If mParticipant.Household.AltRep2MiddleInitial <> "" Then
                    .Item(0).AltAuthRepName2 = mParticipant.Household.AltRep2FirstName & " " & mParticipant.Household.AltRep2MiddleInitial & ". " & mParticipant.Household.AltRep2LastName
                Else
                    .Item(0).AltAuthRepName2 = mParticipant.Household.AltRep2FirstName & " " & mParticipant.Household.AltRep2LastName
                End If

                ' id proof
                If mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant Or _
                 mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child Then
                    ' Infants and children use a separate identification-proof dictionary from
                    ' adults, so the same IdentificationProofCode can print different text
                    ' depending on WIC status.
                    .Item(0).IdProof = WIC.LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.ParticipantIdentificationProofInfantChild, mParticipant.Member.IdentificationProofCode, False)
                Else
                    .Item(0).IdProof = WIC.LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.ParticipantIdentificationProofAdult, mParticipant.Member.IdentificationProofCode, False)
                End If


                ' residence proof
                .Item(0).ResidenceProof = WIC.LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.ParticipantResidencyProof, mParticipant.Member.ResidencyProofCode, False)
                ' A residency proof code with no dictionary entry leaves Nothing, which is
                ' replaced with an empty string so the merge field prints blank.
                If .Item(0).ResidenceProof Is Nothing Then
                    .Item(0).ResidenceProof = ""
                End If

                ' education contacts count
                Dim eduContacts As New EducationContacts
                ' Education contacts are counted only when their CertStartDate equals the current
                ' certification start, so contacts from earlier periods are excluded from the
                ' printed count.
                Dim eduFilters As New Filters

                ' retrieve based on code
                eduFilters.Add(New Filter("CertStartDate", OperatorType.EqualTo, mParticipant.Certification.StartDate), ComparerType.And)

                eduContacts = CType(mParticipant.EducationContacts.Search(eduFilters), EducationContacts)
                .Item(0).EducationContactsCount = CType(eduContacts.Count, String)

                eduContacts = Nothing
                eduFilters = Nothing

                ' Certification period income 
                ' most recent income 
                mParticipant.IncomeContacts = WicServicesAgent.Instance.ParticipantServicesAgent.GetMemberIncomeContacts(mParticipant.Member.StateWicId)

                ' sort by screening date
                If mParticipant.IncomeContacts IsNot Nothing Then
                    ' IncomeContacts is reloaded from the service by StateWicId, then sorted by
                    ' ScreenDate descending so Item(0) is the most recent screening from any
                    ' period.
                    mParticipant.IncomeContacts.Sort("ScreenDate", SortDirection.Descending)
                End If

                ' if no income in current cert period, use the most recent income found in the past
                If mParticipant.IncomeContacts IsNot Nothing AndAlso mParticipant.IncomeContacts.Count > 0 Then

                    ' sort by screening date
                    mParticipant.IncomeContacts.Sort("ScreenDate", SortDirection.Descending)

                    ' get the most recent income screening date on or prior to cert start date
                    If mParticipant.IncomeContacts.Item(0).ScreenDate <> New Date Then
                        ' A default ScreenDate on the newest contact skips the whole income
                        ' section. Otherwise IncomeDate prints only when the contact has an
                        ' IncomeItems collection.
                        If mParticipant.IncomeContacts.Item(0).IncomeItems IsNot Nothing Then
                            .Item(0).IncomeDate = mParticipant.IncomeContacts.Item(0).ScreenDate.ToString("MM/dd/yyyy")
                        End If

                        Dim householdSize As Integer = 1
                        Dim annualAmount As Decimal

                        ' annualAmount stays 0 when there are no income items, so IncomeAmount
                        ' still prints as a zero currency value instead of blank.
                        If mParticipant.IncomeContacts.Item(0).IncomeItems IsNot Nothing AndAlso mParticipant.IncomeContacts.Item(0).IncomeItems.Count > 0 Then
                            annualAmount = mParticipant.IncomeContacts.Item(0).AnnualAmount
                        End If


                        ' FormatCurrency uses the current culture's currency symbol and decimal
                        ' settings.
                        .Item(0).IncomeAmount = FormatCurrency(annualAmount)

                        If mParticipant.IncomeContacts.Item(0).IncomeItems IsNot Nothing AndAlso mParticipant.IncomeContacts.Item(0).IncomeItems.Count > 0 Then

                            ' The income proof shown is taken from the first income item only,
                            ' even when the contact has several.
                            .Item(0).IncomeProof = WIC.LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.ParticipantIncomeciteria, mParticipant.IncomeContacts.Item(0).IncomeItems(0).ProofOfIncome, False)
                        End If


                        ' presumptive ineligibility date
                        If mParticipant.IncomeContacts.Item(0).PresumptiveEligibilityDate <> New Date Then
                            ' A default presumptive eligibility date prints blank; any set date is
                            ' formatted MM/dd/yyyy.
                            .Item(0).PresumptiveEligibilityDate = mParticipant.IncomeContacts.Item(0).PresumptiveEligibilityDate.ToString("MM/dd/yyyy")
                        Else
                            .Item(0).PresumptiveEligibilityDate = ""
                        End If

                        ' household size
                        .Item(0).HouseholdSize = mParticipant.IncomeContacts.Item(0).HouseholdSize.ToString()
                    End If

                End If

                ' get BMI and percent for participants over 2 yrs old

                Dim objCdcCalc As New CdcStatisticsCalculator
                ' These stay 0 when no measurement is chosen, and the calculator below receives
                ' those zeros unchanged.
                Dim measureage As Double
                Dim lengthCm As Double
                Dim weightkg As Double


                ' Measurements are sorted oldest first, so the loop below takes the earliest
                ' contact that qualifies for the current certification.
                Dim acList As AnthropContacts = mParticipant.AnthropContacts
                Dim ac As New AnthropContact

                ' sort anthropometric data
                acList.Sort("MeasurementDate", SortDirection.Ascending)

                ' pick the anthropometric data for this certification
                For Each anthropItem As AnthropContact In acList

                    ' Assign at or Prior, or if VOC, within 60 days of Cert Start Date
                    If anthropItem.CertificationStartDate <> mParticipant.Certification.StartDate Then

                        ' if we are in VOC mode
                        If mParticipant.Certification.HasVocDocument Then

                            ' see if contact has a certification period of if it needs to be assigned
                            If anthropItem.CertificationStartDate = Nothing Then

                                ' if it is within 60 days prior to cert start assign it to this period
                                If anthropItem.MeasurementDate < mParticipant.Certification.StartDate.AddDays(-60) Then
                                    ' For a period with a VOC document, a contact not yet tied to
                                    ' any period is accepted unless it was taken more than 60 days
                                    ' before the start. For example, 45 days before qualifies and
                                    ' 61 days before is skipped; dates after the start also pass.
                                    Continue For
                                End If

                            Else

                                ' A contact already tied to a different certification period is
                                ' never borrowed, even in VOC mode.
                                Continue For

                            End If

                        Else

                            ' Without a VOC document, only contacts whose CertificationStartDate
                            ' exactly equals the current start are used.
                            Continue For

                        End If
                    End If

                    ' When no contact matches, ac keeps the placeholder created above, and the
                    ' later checks on MeasurementDate and IsNew decide what is printed for it.
                    ac = anthropItem
                    Exit For

                Next

                If ac.MeasurementDate <> New Date Then
                    ' Age is measured in months at the measurement date, not today, because the
                    ' growth statistics are tied to when the measurement was taken.
                    measureage = WIC.Common.Utilities.GetAgeInMonths(mParticipant.Member.DateOfBirth, ac.MeasurementDate)
                End If


                ' length in cm
                If ac.LengthInches <> 0 Then
                    ' Eighths of an inch are added as fractions before conversion, e.g. 30 inches
                    ' and 3 eighths gives 30 + 3 × 0.125 = 30.375 inches.
                    lengthCm = CdcStatisticsCalculator.InchesToCm(ac.LengthInches + (ac.LengthEighths * 0.125), False)
                End If


                ' weight in kg
                If ac.WeightPounds <> 0 Then
                    ' Ounces are added as sixteenths of a pound, e.g. 10 pounds 8 ounces gives 10
                    ' + 8 × 0.0625 = 10.5 pounds before conversion to kilograms.
                    weightkg = CdcStatisticsCalculator.LbsToKg(ac.WeightPounds + (ac.WeightOunces * 0.0625), False)
                End If


                ' measurement style
                Dim measureStyle As CdcStatisticsCalculator.MeasurementStyleEnum

                ' The recumbent flag chooses the measurement style passed to the calculator; every
                ' other measurement is treated as standing.
                If ac.WasRecumbent Then
                    measureStyle = CdcStatisticsCalculator.MeasurementStyleEnum.RECUMBENT
                Else
                    measureStyle = CdcStatisticsCalculator.MeasurementStyleEnum.STANDING
                End If


                ' gender
                Dim genderType As CdcStatisticsCalculator.GenderTypeEnum

                ' Only the code "M" maps to MALE; any other value, including an empty code, is
                ' passed to the calculator as FEMALE.
                If mParticipant.Member.GenderCode = "M" Then
                    genderType = CdcStatisticsCalculator.GenderTypeEnum.MALE
                Else
                    genderType = CdcStatisticsCalculator.GenderTypeEnum.FEMALE
                End If

                ' bmi
                Dim bmi As CdcStatisticsCalculator = objCdcCalc
                ' One statistics call returns both the anthropometric percentages and the BMI
                ' figures used further down, so both sections depend on the same age, length,
                ' weight and style inputs.
                Dim stats As CdcStatisticsCalculator.CdcStatistics = bmi.GetStatistics(measureage, _
                                                                                        genderType, _
                                                                                        lengthCm, _
                                                                                        weightkg, _
                                                                                        measureStyle)
                bmi = Nothing


                ' measurement date
                If ac.MeasurementDate <> New Date Then
                    .Item(0).MeasurementDate = ac.MeasurementDate.ToString("MM/dd/yyyy")
                Else
                    .Item(0).MeasurementDate = ""
                End If

                ' stature
                If Not ac.IsNew Then
                    ' A real measurement with no recorded length prints "Unknown"; the placeholder
                    ' used when no contact matched prints blank.
                    If ac.LengthInches <> 0 Then
                        .Item(0).Stature = GetStature(ac.LengthInches, ac.LengthEighths)
                    Else
                        .Item(0).Stature = "Unknown"
                    End If
                Else
                    .Item(0).Stature = ""
                End If

                ' weight
                If Not ac.IsNew Then
                    If ac.WeightPounds <> 0 Then
                        ' Weight prints as whole pounds and ounces, e.g. "10 pounds 8 ounces", and
                        ' a zero pound value prints "Unknown".
                        .Item(0).Weight = ac.WeightPounds.ToString & " pounds " & ac.WeightOunces.ToString & " ounces"
                    Else
                        .Item(0).Weight = "Unknown"
                    End If
                Else
                    .Item(0).Weight = ""
                End If

                'get the percentage of the weight for height, and height for age for Infants and Children. 
                If mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant Or _
                   mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Child Then
                    ' Growth percentages apply only to infants and children; weight-for-height is
                    ' formatted by the statistics object with the "0.00%" pattern.
                    .Item(0).WeightForHeightPercentage = stats.AnthropStatistics.WeightForHeightPercentString("0.00%")

                    If lengthCm <> 0 Then
                        ' Percentages are rounded to two places and given a percent sign, e.g.
                        ' 43.567 becomes "43.57%"; a missing length prints blank instead of a
                        ' computed value.
                        .Item(0).HeightStaturePercentage = System.Math.Round(stats.AnthropStatistics.HeightForAgePercent, 2) & "%"
                    Else
                        .Item(0).HeightStaturePercentage = ""
                    End If


                    If weightkg <> 0 Then
                        .Item(0).WeightStaturePercentage = System.Math.Round(stats.AnthropStatistics.WeightForAgePercent, 2) & "%"
                    Else
                        .Item(0).WeightStaturePercentage = ""
                    End If
                Else
                    ' Other WIC categories print blank growth fields and a blank BMI;
                    ' BMIPercentage is set only in the age check below.
                    .Item(0).HeightStaturePercentage = ""
                    .Item(0).WeightStaturePercentage = ""
                    .Item(0).WeightForHeightPercentage = ""
                    .Item(0).BMI = ""
                End If

                ' bmi
                Dim objBmi As New CdcStatisticsCalculator
                Dim Age As Double
                ' Age for the BMI decision is counted to today, unlike measureage, which is
                ' counted to the measurement date.
                Age = WIC.Common.Utilities.GetAgeInMonths(mParticipant.Member.DateOfBirth, Now)
                ' only get the bmi, age >2 yrs and one anthro finalized  


                If Age > 24 Then
                    'get the BMI if both length and weight are available
                    If lengthCm > 0 And weightkg > 0 Then
                        ' Over 24 months with both length and weight present, a BmiPercent of -1
                        ' prints "N/A". Otherwise it is divided by 100 because the "%" format
                        ' multiplies by 100 again, e.g. 85.3 becomes 0.853 and prints "85.3%".
                        If stats.BmiStatistics.BmiPercent = -1 Then
                            .Item(0).BMIPercentage = "N/A"
                        Else
                            .Item(0).BMIPercentage = Format(stats.BmiStatistics.BmiPercent / 100, "00.0%")
                        End If

                        ' The "00.0" pattern pads to two integer digits and rounds to one decimal,
                        ' e.g. 17.26 prints "17.3" and 9.5 prints "09.5".
                        .Item(0).BMI = Format(stats.BmiStatistics.Bmi, "00.0")
                    Else
                        .Item(0).BMIPercentage = ""
                        .Item(0).BMI = ""
                    End If
                End If

                ' Get the Blood work results
                Dim bwList As BloodworkItems = mParticipant.BloodworkItems

                ' Blood results use the same period-matching rules as measurements, keyed on
                ' ResultDate and CertStartDate, and this placeholder is kept when nothing matches.
                Dim bw As New Bloodwork


                ' sort bloodworks
                bwList.Sort("ResultDate", SortDirection.Ascending)

                ' pick the bw for this certification
                For Each bwItem As Bloodwork In bwList

                    ' Assign at or Prior, or if VOC.., within 60 days of Cert Start Date
                    If bwItem.CertStartDate <> mParticipant.Certification.StartDate Then

                        ' if we are in VOC mode
                        If mParticipant.Certification.HasVocDocument Then

                            ' see if contact has a certification period of if it needs to be assigned
                            If bwItem.CertStartDate = Nothing Then

                                ' if it is within 60 days prior to cert start assign it to this period
                                If bwItem.ResultDate < mParticipant.Certification.StartDate.AddDays(-60) Then
                                    ' In VOC mode an unassigned result more than 60 days before
                                    ' the certification start is skipped; anything later is
                                    ' accepted.
                                    Continue For
                                End If

                            Else

                                ' A result already tied to another certification period is never
                                ' used for this notice.
                                Continue For

                            End If

                        Else

                            ' Without a VOC document only results recorded against the current
                            ' start date qualify.
                            Continue For

                        End If
                    End If

                    ' The list is sorted ascending, so the first qualifying result, the oldest, is
                    ' the one printed.
                    bw = bwItem
                    Exit For

                Next

                ' result date
                If bw.ResultDate <> New Date Then
                    .Item(0).BloodWorkResultDate = bw.ResultDate.ToString("MM/dd/yyyy")
                Else
                    .Item(0).BloodWorkResultDate = ""
                End If

                If Not bw.IsNew Then
                    ' For a real result, a zero reading means the test was not recorded and prints
                    ' "N/A"; the placeholder prints blank fields instead.
                    .Item(0).Hemoglobin = If(bw.Hemoglobin = 0, "N/A", bw.Hemoglobin.ToString)
                    .Item(0).Hematocrit = If(bw.Hematocrit = 0, "N/A", bw.Hematocrit.ToString)
                    .Item(0).Lead = If(bw.Lead <> 0, bw.Lead.ToString, "N/A")
                    .Item(0).EP = If(bw.Ep <> 0, bw.Ep.ToString, "N/A")
                Else
                    .Item(0).Hemoglobin = ""
                    .Item(0).Hematocrit = ""
                    .Item(0).Lead = ""
                    .Item(0).EP = ""
                End If

                'Blood work exception
                .Item(0).ExceptionReason = bw.ExceptionReasonDescription

                ' get adj contact from the db if income contacts exist
                If mParticipant.IncomeContacts IsNot Nothing AndAlso mParticipant.IncomeContacts.Count > 0 AndAlso _
                  mParticipant.IncomeContacts.Item(0).MemberAdjEligibilityContact Is Nothing Then


                    ' The adjunctive contact is fetched only when the newest income contact has
                    ' none attached. It is looked up by StateWicId alone when that contact's
                    ' screen date is default, and by StateWicId plus screen date otherwise.
                    Dim adjContactDataSet As New dsAdjEligibilityContact
                    If (mParticipant.IncomeContacts.Item(0).ScreenDate = New Date) Then
                        adjContactDataSet = WicServicesAgent.Instance.ParticipantServicesAgent.GetAdjEligContactByStateWicID(mParticipant.Member.StateWicId)
                    Else
                        adjContactDataSet = WicServicesAgent.Instance.ParticipantServicesAgent.GetAdjEligContactByStateWicIDandScreenDate(mParticipant.Member.StateWicId, mParticipant.IncomeContacts.Item(0).ScreenDate)
                    End If

                    Dim adjContact As New AdjunctiveEligibilityContact(adjContactDataSet)
                    ' The fetched contact is attached to the income contact so the next block can
                    ' read its INCOMECONTACTADJUNCTIVEITEM rows; it is detached again after the
                    ' text is built.
                    mParticipant.IncomeContacts.Item(0).MemberAdjEligibilityContact = adjContact
                End If

                ' obtain last applied adjunctive eligibility for dependent
                If mParticipant.IncomeContacts IsNot Nothing AndAlso mParticipant.IncomeContacts.Count > 0 AndAlso _
                  mParticipant.IncomeContacts.Item(0).MemberAdjEligibilityContact IsNot Nothing Then

                    Dim MyProofCode As String = String.Empty
                    Dim MyAdjunctiveId As String = String.Empty
                    Dim sb As New System.Text.StringBuilder

                    ' The adjunctive eligibility reference data from the service supplies the
                    ' display name for each adjunctive id.
                    Dim adjElig As New AdjunctiveEligibility(WicServicesAgent.Instance.ParticipantServicesAgent.GetAdjunctiveEligibility())

                    'MemberId Identifies the last Active Adjunctive to the Member due to the Replication 
                    For Each adjEligItem As WIC.Participant.dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In mParticipant.IncomeContacts.Item(0).MemberAdjEligibilityContact.DataSet.INCOMECONTACTADJUNCTIVEITEM

                        ' Proof codes are trimmed before the dictionary lookup, so padded codes
                        ' from the dataset still find their descriptions.
                        MyProofCode = adjEligItem.PROOFCODE.Trim
                        ' Each row adds "Name/ProofDescription", separated by ", ". The adjunctive
                        ' id picks the dictionary category: 1 income, 2 homeless verified days, 3
                        ' categorical proof, 4 eligibility proof, and 5 or above the general
                        ' adjunctive proof. Rows with any other id are skipped.
                        If adjEligItem.ADJUNCTIVEID = 1 Then
                            If sb.Length > 0 Then
                                sb.Append(", ")
                            End If

                            sb.Append(adjElig.GetAdjunctiveIDName(adjEligItem.ADJUNCTIVEID))
                            sb.Append("/")
                            sb.Append(WIC.LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.ParticipantIncome, MyProofCode, False))
                        ElseIf adjEligItem.ADJUNCTIVEID = 2 Then
                            If sb.Length > 0 Then
                                sb.Append(", ")
                            End If

                            sb.Append(adjElig.GetAdjunctiveIDName(adjEligItem.ADJUNCTIVEID))
                            sb.Append("/")
                            sb.Append(WIC.LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.HomelessVerifiedDays, MyProofCode, False))
                        ElseIf adjEligItem.ADJUNCTIVEID = 3 Then
                            If sb.Length > 0 Then
                                sb.Append(", ")
                            End If

                            sb.Append(adjElig.GetAdjunctiveIDName(adjEligItem.ADJUNCTIVEID))
                            sb.Append("/")
                            sb.Append(WIC.LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.ParticipantCategoricalProof, MyProofCode, False))
                        ElseIf adjEligItem.ADJUNCTIVEID = 4 Then
                            If sb.Length > 0 Then
                                sb.Append(", ")
                            End If

                            sb.Append(adjElig.GetAdjunctiveIDName(adjEligItem.ADJUNCTIVEID))
                            sb.Append("/")
                            sb.Append(WIC.LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.ParticipantEligibilityProof, MyProofCode, False))
                        ElseIf adjEligItem.ADJUNCTIVEID >= 5 Then
                            If sb.Length > 0 Then
                                sb.Append(", ")
                            End If

                            sb.Append(adjElig.GetAdjunctiveIDName(adjEligItem.ADJUNCTIVEID))
                            sb.Append("/")
                            sb.Append(WIC.LocalCache.Dictionary.GetListItemDescription(DictionaryCategoryEnum.ParticipantAdjunctiveProof, MyProofCode, False))
                        End If
                    Next

                    ' When no row produced text the notice prints "None" with a blank proof field;
                    ' otherwise AdjunctiveEligibilityProof is left unset.
                    If sb.Length <= 0 Then
                        .Item(0).AdjunctiveEligibility = "None"
                        .Item(0).AdjunctiveEligibilityProof = ""
                    Else
                        .Item(0).AdjunctiveEligibility = sb.ToString()
                    End If

                    ' now destroy the contact - it was just read in off db and
                    ' would have been done with the rpt service
                    mParticipant.IncomeContacts.Item(0).MemberAdjEligibilityContact = Nothing

                Else
                    ' With no income contact, or no adjunctive contact available, adjunctive
                    ' eligibility prints "None".
                    .Item(0).AdjunctiveEligibility = "None"
                End If


                .Item(0).ApplicationDate = mParticipant.Member.ApplicationDate.ToString("MM/dd/yyyy")

                ' cert start date
                If mParticipant.Certification.StartDate.ToShortDateString <> New Date Then

                    ' The printed certification start comes from EffectiveDate, and it prints only
                    ' when StartDate, compared here as short date text, differs from the default
                    ' date.
                    .Item(0).CertStartDate = mParticipant.Certification.EffectiveDate.ToString("MM/dd/yyyy")
                Else
                    .Item(0).CertStartDate = ""
                End If
                ' cert end date
                If mParticipant.Certification.EndDate.ToShortDateString <> New Date Then
                    ' The end date prints blank when EndDate is still the default date.
                    .Item(0).CertEndDate = mParticipant.Certification.EndDate.ToString("MM/dd/yyyy")
                Else
                    .Item(0).CertEndDate = ""
                End If

                ' referral contacts (referred services)
                Dim RefServices As New StringBuilder

                Dim refFilters As New Filters
                Dim RefItems As New ReferralContactListItems


                ' retrieve based on code from search of local collection. With re certify, there may be more than one of these.
                ' get referral contacts on or before the certification start date
                refFilters.Add(New Filter("ReferralDate", OperatorType.LessThanOrEqualTo, mParticipant.Certification.StartDate), ComparerType.And)


                ' get the collection
                RefItems = CType(mParticipant.ReferralContactListItems.Search(refFilters), ReferralContactListItems)

                ' Program names are joined with ", " and no separator after the last one, e.g.
                ' three referrals give "A, B, C".
                If RefItems.Count > 0 Then
                    For i As Integer = 0 To RefItems.Count - 1
                        ' handle comma
                        RefServices.Append(RefItems.Item(i).ProgramName)
                        If i < RefItems.Count - 1 Then
                            RefServices.Append(", ")
                        End If
                    Next
                    .Item(0).ReferredServices = RefServices.ToString
                Else
                    .Item(0).ReferredServices = ""
                End If

                RefItems = Nothing
                refFilters = Nothing


                '  recieved services
                Dim recServices As New StringBuilder
                Dim otherprogContacts As New OtherProgramContacts

                Dim objClinicPrograms As New ClinicPrograms
                Dim objAgencyprograms As New AgencyPrograms
                Dim objStatePrograms As New StatePrograms


                ' Each other-program contact is resolved against one of three cached tables chosen
                ' by Statelocal: "C" for clinic, "A" for agency and "S" for state programs, each
                ' filtered by ProgramId.
                If mParticipant.OtherProgramContacts.Count > 0 Then
                    For index As Integer = 0 To mParticipant.OtherProgramContacts.Count - 1

                        If mParticipant.OtherProgramContacts(index).Statelocal = "C" Then
                            filters = New Filters()
                            ' The reused collection is cleared before each lookup so that (0)
                            ' always refers to the row for the current ProgramId and not one from
                            ' an earlier pass.
                            objClinicPrograms.Clear()
                            filters.Add(New Filter("ClinicProgramId", OperatorType.EqualTo, mParticipant.OtherProgramContacts(index).ProgramId), ComparerType.And)

                            LocalData.GetData(LocalReferenceData.TableEnum.ClinicProgram, _
                                             WIC.Participant.Mapping.ClinicProgramMapping.GetMappings(), _
                                             objClinicPrograms, _
                                             filters, _
                                             False _
                                             )
                            ' The looked-up row is read at (0) as a ReferralProgram to get its
                            ' ProgramName, so the ProgramId is expected to exist in that table.
                            recServices.Append(CType(objClinicPrograms(0), ReferralProgram).ProgramName)
                        ElseIf mParticipant.OtherProgramContacts(index).Statelocal = "A" Then

                            objAgencyprograms.Clear()
                            filters = New Filters()

                            filters.Add(New Filter("AgencyProgramId", OperatorType.EqualTo, mParticipant.OtherProgramContacts(index).ProgramId), ComparerType.And)

                            LocalData.GetData(LocalReferenceData.TableEnum.AgencyProgram, _
                                             WIC.Participant.Mapping.AgencyProgramMapping.GetMappings(), _
                                             objAgencyprograms, _
                                             filters, _
                                             False _
                                             )
                            recServices.Append(CType(objAgencyprograms(0), ReferralProgram).ProgramName)

                        ElseIf mParticipant.OtherProgramContacts(index).Statelocal = "S" Then

                            objStatePrograms.Clear()
                            filters = New Filters()

                            filters.Add(New Filter("StateProgramId", OperatorType.EqualTo, mParticipant.OtherProgramContacts(index).ProgramId), ComparerType.And)

                            LocalData.GetData(LocalReferenceData.TableEnum.StateProgram, _
                                             WIC.Participant.Mapping.StateProgramMapping.GetMappings(), _
                                             objStatePrograms, _
                                             filters, _
                                             False _
                                             )
                            recServices.Append(CType(objStatePrograms(0), ReferralProgram).ProgramName)

                        End If

                        ' The separator depends only on the position in the contact list, so a ",
                        ' " follows every contact except the last one.
                        If index < mParticipant.OtherProgramContacts.Count - 1 Then
                            'handle the comma
                            recServices.Append(", ")
                        End If
                    Next

                    .Item(0).RecievedServices = recServices.ToString
                Else
                    .Item(0).RecievedServices = ""
                End If

                ' risk factors
                Dim riskFactorType As New RiskFactorReferences
                filters = New Filters
                filters.Add(New Filter("WICSTATUS", OperatorType.EqualTo, mParticipant.Member.WicStatusCode), ComparerType.And)
                ' Risk-factor reference rows for the member's WIC status are loaded once here, and
                ' each certification risk factor is then matched against them in memory.
                LocalData.GetData(LocalReferenceData.TableEnum.RiskFactorCode, _
                                   WIC.Participant.Mapping.RiskFactorReferenceMapping.GetMappings(), _
                                   riskFactorType, _
                                   filters, _
                                   False _
                                   )

                Dim Riskfactor As RiskFactorReferences
                Dim riskfactoractive As New StringBuilder
                filters = New Filters
                ' A single filter with a placeholder value is built once, and the loop swaps its
                ' Value for each code to avoid building a new filter set on every pass.
                filters.Add(New Filter("RiskFactorCode", OperatorType.EqualTo, ""), ComparerType.And)


                For i As Integer = 0 To mParticipant.CertificationRiskFactors.Count - 1
                    ' Item(0) is the RiskFactorCode filter added just above, so changing its Value
                    ' changes what the next Search matches.
                    filters.Item(0).Value = mParticipant.CertificationRiskFactors(i).RiskFactorCode
                    Riskfactor = CType(riskFactorType.Search(filters), RiskFactorReferences)

                    ' Codes with no reference row for this WIC status are left out, and the
                    ' descriptions found are joined with ", ".
                    If Riskfactor.Count > 0 Then
                        If riskfactoractive.Length > 0 Then
                            riskfactoractive.Append(", ")
                        End If
                        riskfactoractive.Append(Riskfactor(0).Description)
                    End If
                Next
                .Item(0).Riskfactors = riskfactoractive.ToString

                Dim objMailMerge As New WIC.MailMerge.MailMergeEngine()

                ' Printing errors are handled here and shown in a message box, so a missing
                ' printer or template does not reach the outer HandleException.
                Try
                    Dim strPrinterName As String = String.Empty

                    Dim printer As WIC.Shared.Settings.PrinterSetting = New WIC.Shared.Settings.PrinterSetting
                    ' Both the printer name and the tray come from the workstation's Report
                    ' printer setting; a missing setting raises the exception below, which is
                    ' shown to the user.
                    printer = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.Report)

                    If printer Is Nothing Then
                        Throw New ApplicationException("No printer has been specified for this workstation.")
                    End If

                    objMailMerge.PrinterName = printer.PrinterName
                    objMailMerge.PrinterTrayID = WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.Report)
                    ' Templates are found in a Templates folder one level above the application
                    ' base directory.
                    objMailMerge.TemplatePath = AppDomain.CurrentDomain.BaseDirectory & "..\Templates\"

                    'if Spanish speaking, use Spanish version.
                    If mParticipant.Household.LanguagePreferenceCode = "A" Then
                        ' Language preference code "A" selects the Spanish template; every other
                        ' code uses the default notice.
                        objMailMerge.DocumentFilename = "CertNotice_Spanish.doc"
                    Else
                        objMailMerge.DocumentFilename = "CertNotice.doc"
                    End If

                    ' With saving turned off, the merged document is printed; the temp folder
                    ' below is given as the output path the engine uses.
                    objMailMerge.SaveOuptut = False

                    objMailMerge.OutputPath = System.Environment.GetEnvironmentVariable("Temp") & "\"

                    Dim objMapping As New MailMergeCertNoticeMapping

                    'point to the info list
                    objMapping.DataSource = InfoList

                    ' The mapping links the one-item InfoList to the template's merge fields, and
                    ' CreateReport performs the merge and sends it to the printer chosen above.
                    objMailMerge.CreateReport(objMapping)
                Catch exp As Exception
                    MsgBox(exp.Message)
                End Try

                objMailMerge = Nothing

            End With


        Catch ex As Exception
            ' Any failure while gathering data ends up here, so nothing prints.
            HandleException(ex, Me.Text)
        Finally
            'Dispose this class
            If InfoList IsNot Nothing Then
                ' Releasing the list here happens on success and on failure alike, as the Finally
                ' runs after either path.
                InfoList = Nothing
            End If
            ' The cursor is restored last so it returns to normal even when gathering or printing
            ' fails.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
