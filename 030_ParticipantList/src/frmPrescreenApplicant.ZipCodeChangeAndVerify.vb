' Fills the prescreen form's lookup combo boxes, keeps the residence state, county, city and ZIP
' controls consistent, and validates the form's entries. The Load routines bind lists from the
' local reference cache or a service agent to combo boxes, each with no initial selection, and
' LoadClinicAssigned also stores the current clinic's area code, language and county in form
' fields for later defaults. OnZipCodeChange looks the ZIP up in the CountyCityByZip cache table
' and fills in state, county and city. OnStateCodeChange enables or clears the county, city and
' ZIP controls, and both methods check mUpdatingZIP and mUpdatingCounty so that one does not undo
' the other in the middle of an update. Verify collects the failed rules from the member, the
' household and the form controls into mBrokenRules and raises them together as one
' FormVerificationException.
#Region "Imports"

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Windows.Participant

#End Region

Partial Public Class frmPrescreenApplicant
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    '********************************************************************************************************************************
    'PROPERTIES
    '********************************************************************************************************************************
     '=========================================================================================================
    ' Broken Rules collection holds information about rules that failed validation

    'the following three variables are used to set the value of the Area Code, Default LAnaguage abn the county 
    'on the current screen to the Area Code, default language and county of the clinic assigned to the applicatnt;
    'The screnn displays the Areacode,Default lanaguage and the county of the residence in th selected ZIP 

    '================================================================================================================
    ' Household object holds information about the client’s household

    ' Member object represents the current descriptive member of the client’s household

    ' Clinic Id of the current Agency Clinic related to this participant

    'Racial code allows to see if race and ethnicity has already been indicated

    'Used to prevent recursive event handling

    '********************************************************************************************************************************
    'METHODS
    '********************************************************************************************************************************

    '******************************************************************************
    ' NAME: LoadClinicAssigned
    ' PURPOSE: This procedure loads the ClinicAssigned control from the Local cache
    '******************************************************************************       
    Private Sub LoadClinicAssigned()
        ' Binds the agency's clinics to cboClinicAssigned and records the area code, default
        ' language and county of the clinic whose ServiceSiteId equals mCurrentClinicId. If no
        ' site matches the agency, the combo box and the three fields are left as they were.
        Dim clinicSites As ServiceSites = New ServiceSites
        Try
            Dim localReferences As LocalCache.LocalReferenceData
            Dim serviceSiteDS As ServiceSites
            Dim serviceSiteFilters As Filters
            localReferences = New LocalCache.LocalReferenceData

            serviceSiteDS = New ServiceSites
            ' Reads the whole ServiceSite table from the local cache into serviceSiteDS; the
            ' agency filter is applied afterwards in memory by Search.
            localReferences.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSite,
                         WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings,
                                      serviceSiteDS)

            'filter records where the AgencyId equal the current selected agency
            serviceSiteFilters = New Filters
            serviceSiteFilters.Add(New Filter("AgencyId", OperatorType.Equal, mCurrentAgencyId))
            clinicSites = serviceSiteDS.Search(serviceSiteFilters)
            localReferences = Nothing
            serviceSiteFilters = Nothing
            If clinicSites.Count > 0 Then
                With cboClinicAssigned
                    ' A fresh BindingContext gives the combo box its own currency manager, so its
                    ' position does not move with other controls bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = clinicSites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                    ' Starting at -1 leaves the clinic unselected so the user must choose one,
                    ' even though the current clinic's details are read below.
                    .SelectedIndex = -1

                    'The AreaCode, DefaultLanguage and county clinic location code of the current clinic should be displayed
                    For i As Integer = 0 To clinicSites.Count - 1

                        ' Only the first site whose id matches the current clinic is used. If none
                        ' matches, mAreaCode, mDefaultLanguage and mResidenceCounty keep their
                        ' earlier values.
                        If clinicSites(i).ServiceSiteId = mCurrentClinicId Then
                            mAreaCode = clinicSites(i).Areacode
                            mDefaultLanguage = clinicSites(i).DefaultLanguageCode
                            ' mResidenceCounty is used by OnStateCodeChange to preselect the
                            ' county while the form is loading.
                            mResidenceCounty = clinicSites(i).CountyCode
                            Exit For
                        End If
                    Next

                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            clinicSites = Nothing
        End Try

    End Sub

    '******************************************************************************
    ' NAME: LoadStaffMember
    ' PURPOSE: This procedure loads the Staff member control from the Local cache
    '******************************************************************************
    Private Sub LoadStaffMember()
        ' Fills cboStaffMember with the staff of the current agency and clinic, sorted by name,
        ' and shows no selection at first. An empty result leaves the combo box unbound.
        Dim clinicStaff As StaffMembers = New StaffMembers
        Try
            ' The staff list comes from the system services agent rather than the local cache, and
            ' it depends on both mCurrentAgencyId and mCurrentClinicId.
            clinicStaff = ServiceAgents.Instance.SystemServicesAgent.GetClinicStaffMembers(mCurrentAgencyId, mCurrentClinicId)
            clinicStaff.Sort("Name")

            If clinicStaff.Count > 0 Then
                With cboStaffMember
                    .BindingContext = New BindingContext
                    .DataSource = clinicStaff
                    .ValueMember = "UserProfileId"
                    .DisplayMember = "Name"
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            clinicStaff = Nothing
        End Try
    End Sub
    '******************************************************************************
    ' NAME: LoadCorrespondencePreference
    ' PURPOSE: This procedure loads the CorrespondencePreference control from the Local cache
    '******************************************************************************
    Private Sub LoadCorrespondencePreference()
        ' Binds the correspondence preference list with a blank entry at the top, so that "no
        ' preference" can be chosen again after a value has been picked.
        Dim correspondencePreferences As LocalCache.DictionaryListItems
        Dim corresPref As LocalCache.DictionaryListItem = New LocalCache.DictionaryListItem
        Try
            correspondencePreferences = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.CorrespondencePreference)

            ' Add blank item
            corresPref.ExternalID = ""
            corresPref.Description = ""
            ' The blank item goes in at index 0, so it is listed first, and its empty ExternalID
            ' is the value reported when it is chosen.
            correspondencePreferences.Insert(0, corresPref)

            With cboCorrespondencePreference
                .BindingContext = New BindingContext
                .DataSource = correspondencePreferences
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            correspondencePreferences = Nothing
            corresPref = Nothing
        End Try
    End Sub
    '******************************************************************************
    ' NAME: LoadLanguage1
    ' PURPOSE: This procedure loads the Language1 control from the Local cache
    '******************************************************************************
    Private Sub LoadLanguage1()
        ' Binds the full language list to cboLanguage1. Unlike Language2, no blank entry is added,
        ' so once a language is chosen the user cannot return to an empty choice.
        Dim languages1 As LocalCache.DictionaryListItems
        Try
            ' The handler is detached while the list is bound because setting DataSource and
            ' SelectedIndex raises SelectedIndexChanged, which would otherwise run the language
            ' logic while the box is still being filled.
            RemoveHandler cboLanguage1.SelectedIndexChanged, AddressOf cboLanguage1_SelectedIndexChanged
            languages1 = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.Language)

            With cboLanguage1
                .BindingContext = New BindingContext
                .DataSource = languages1
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
            AddHandler cboLanguage1.SelectedIndexChanged, AddressOf cboLanguage1_SelectedIndexChanged
        Catch ex As Exception
            Throw ex
        Finally
            languages1 = Nothing
        End Try
    End Sub
    '******************************************************************************
    ' NAME: LoadLanguage2
    ' PURPOSE: This procedure loads the Language2 control from the Local cache
    '******************************************************************************
    Private Sub LoadLanguage2()
        ' Binds the language list to cboLanguage2 with a blank first entry, so a second language
        ' is optional. The handler is detached while binding for the same reason as in
        ' LoadLanguage1.
        Dim languages2 As LocalCache.DictionaryListItems
        Dim language2 As LocalCache.DictionaryListItem = New LocalCache.DictionaryListItem
        Try
            RemoveHandler cboLanguage2.SelectedIndexChanged, AddressOf cboLanguage2_SelectedIndexChanged
            languages2 = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.Language)

            language2.ExternalID = ""
            language2.Description = ""
            ' The blank item is inserted before the list is bound, so it shows as the first row
            ' with an empty ExternalID value.
            languages2.Insert(0, language2)

            With cboLanguage2
                .BindingContext = New BindingContext
                .DataSource = languages2
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
            language2 = Nothing
            AddHandler cboLanguage2.SelectedIndexChanged, AddressOf cboLanguage2_SelectedIndexChanged
        Catch ex As Exception
            Throw ex
        Finally
            languages2 = Nothing
        End Try
    End Sub
    '******************************************************************************
    ' NAME: OnStateCodeChange
    ' PURPOSE: This procedure determines if a county needs to be selected
    '******************************************************************************
    Private Sub OnStateCodeChange()
        ' Enables the county controls when the residence state text matches any StateCode
        ' dictionary entry. When it matches none, the county, city and ZIP controls are cleared
        ' and disabled.
        Dim stateCodes As LocalCache.DictionaryListItems
        Dim StateCodeisLA As Boolean
        Try
            'check whether the current Residence State is LA,le also check if the state has county to be captured
            stateCodes = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.StateCode)
            ' Compares the state text with each entry's ExternalID and stops at the first match.
            ' An empty or unknown state leaves the flag False.
            For index As Integer = 0 To stateCodes.Count - 1
                If stateCodes(index).ExternalID = umeResidenceState.Text Then
                    StateCodeisLA = True
                    Exit For
                End If
            Next
            ' Is this a LA state
            If StateCodeisLA = True Then
                lblCounty.Enabled = True
                cboResidenceCounty.Enabled = True
                ' Reloads the county list each time a recognised state is entered, so any earlier
                ' county selection is lost unless it is set again.
                LoadResidenceCounty("")
                ' Only during the initial form load is the county defaulted to the assigned
                ' clinic's county, as recorded by LoadClinicAssigned; later state changes leave
                ' the county blank.
                If mLoadingForm = True Then cboResidenceCounty.SelectedValue = mResidenceCounty
            Else
                cboResidenceCounty.SelectedIndex = -1
                cboResidenceCounty.Enabled = False
                cboResidenceCity.SelectedIndex = -1
                cboResidenceCity.Enabled = False

                ' When OnZipCodeChange is filling in the state from a ZIP, mUpdatingZIP is True,
                ' so the ZIP being processed is not wiped and its control is not disabled.
                If Not mUpdatingZIP And Not mUpdatingCounty Then
                    umeResidenceZip.Text = String.Empty
                    umeResidenceZip.Enabled = False
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            stateCodes = Nothing
        End Try

    End Sub
    '******************************************************************************
    ' NAME: OnZipCodeChange
    ' PURPOSE: This procedure changes the county and city to be displayed as per the changes in the Residence ZIP 
    '******************************************************************************
    Public Sub OnZipCodeChange()
        ' Resolves the residence ZIP to state, county and city from the CountyCityByZip cache
        ' table. One complete match fills the controls directly, several matches let the user pick
        ' through frmListPicker, and a ZIP of 6 to 8 characters is rejected with a message.
        Dim zipCountyCity As CountyCityByZip = New CountyCityByZip
        Dim countyCitiesByZip As CountyCityByZipItems = New CountyCityByZipItems
        Dim zipCode As String
        Dim zipFilters As Filters
        Dim localReference As LocalCache.LocalReferenceData

        Try
            'If the new ZIP Code has 5 or 9 characters, then
            If (umeResidenceZip.GetText(0).Length = 5 Or umeResidenceZip.GetText(0).Length = 9) And
               Not mUpdatingZIP And Not mUpdatingCounty Then

                ' The flag stays set until the Finally block, so every control this method changes
                ' is updated while the guard is active.
                mUpdatingZIP = True
                zipCode = umeResidenceZip.GetText(0).Trim
                zipFilters = New Filters
                zipFilters.Add(New Filter("ZipCode", OperatorType.Equal, zipCode))
                localReference = New LocalCache.LocalReferenceData
                localReference.GetData(LocalCache.LocalReferenceData.TableEnum.CountyCityByZip,
                                       WIC.Utilities.Mapping.CountyCityByZipMapping.GetMappings, countyCitiesByZip, zipFilters)
                ' A 9-digit ZIP with no rows falls back to its first five digits; for example
                ' "123456789" is searched again as "12345". The fallback zipCode is also what the
                ' multiple-city message shows.
                If countyCitiesByZip.Count = 0 And zipCode.Length > 5 Then
                    zipCode = zipCode.Substring(0, 5)

                    zipFilters = New Filters
                    zipFilters.Add(New Filter("ZipCode", OperatorType.Equal, zipCode))

                    localReference.GetData(LocalCache.LocalReferenceData.TableEnum.CountyCityByZip,
                                       WIC.Utilities.Mapping.CountyCityByZipMapping.GetMappings, countyCitiesByZip, zipFilters)
                End If

                If countyCitiesByZip.Count >= 1 Then

                    zipCountyCity = countyCitiesByZip.Item(0)

                    ' A single row is applied only when it carries both a county code and a city.
                    ' Otherwise nothing is filled in automatically.
                    If countyCitiesByZip.Count = 1 And Not zipCountyCity.CountyCode = String.Empty And
                       Not zipCountyCity.City = String.Empty Then
                        If umeResidenceState.Text <> zipCountyCity.StateCode Then
                            ' The state is set first because it controls whether the county list
                            ' is enabled and loaded before the county value is assigned.
                            umeResidenceState.Text = zipCountyCity.StateCode
                        End If

                        If cboResidenceCounty.SelectedValue <> zipCountyCity.CountyCode Then
                            cboResidenceCounty.SelectedValue = zipCountyCity.CountyCode
                        End If

                        cboResidenceCity.SelectedValue = zipCountyCity.City
                    End If

                    ' With several rows, the picker is shown only when the county and city
                    ' currently displayed are not already one of the ZIP's combinations.
                    If countyCitiesByZip.Count > 1 Then
                        Dim isCitiesListDifferent As Boolean = True
                        Dim citiesList As String = ""
                        Dim cityValueToBeDisplayed As String = ""
                        Dim cityCount As Integer = 0
                        Dim listedCities As New System.Collections.Generic.List(Of CountyCityByZip)
                        'Display the list of Cities in which the ZIP is found
                        countyCitiesByZip.Sort("CityNameCountyName")
                        For Each countyCity As CountyCityByZip In countyCitiesByZip
                            ' A match on the displayed city and county ends the scan and no picker
                            ' is shown, even though the list built so far is incomplete.
                            If cboResidenceCity.Text = countyCity.CityName And cboResidenceCounty.Text = countyCity.CountyName Then
                                isCitiesListDifferent = False
                                Exit For
                            End If
                            cityValueToBeDisplayed = countyCity.CityName & " in " & countyCity.CountyName & " county " & countyCity.StateCode
                            ' Entries whose display text is already in the list are skipped, so
                            ' rows that show the same city, county and state appear once.
                            ' cityCount counts only the entries that were added.
                            If citiesList.IndexOf(cityValueToBeDisplayed) = -1 Then
                                ' Entries are joined with "|"; for two rows the string becomes "|A
                                ' in B county XX|C in B county XX", and the leading separator is
                                ' removed below.
                                citiesList &= "|" & cityValueToBeDisplayed
                                listedCities.Add(countyCity)
                                cityCount += 1
                            End If
                        Next
                        If citiesList.Length > 1 Then citiesList = citiesList.Substring(1)

                        'Display the list of citiess for this ZIP if any of the citie in this ZIP is 
                        'different from the cities in this ZIP
                        If isCitiesListDifferent Then
                            ' A 9-digit ZIP is shown with a hyphen, so "123456789" becomes
                            ' "12345-6789". A ZIP that fell back to 5 digits is shown as is.
                            If zipCode.Length > 5 Then zipCode = zipCode.Substring(0, 5) & "-" & zipCode.Substring(5, 4)
                            Dim displayMessage As String = "ZIP code '" & zipCode & _
                               "' includes multiple cities." & ControlChars.CrLf & "Please select a city " & _
                               "from the list and click OK" & ControlChars.CrLf & "or click Cancel and enter a different " & _
                               "ZIP code."

                            Dim listPicker As New frmListPicker(displayMessage, citiesList, "Cities", Text, Icon)

                            If listPicker.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                                ' The selection is accepted only when it falls inside
                                ' listedCities. Otherwise focus returns to the ZIP field so the
                                ' user can correct it.
                                If listPicker.SelectedItem >= 0 And listPicker.SelectedItem < cityCount Then
                                    'Set both the current State Code in the ComboBox and the Profile, if it
                                    'has not been set by default

                                    umeResidenceState.Text = listedCities(listPicker.SelectedItem).StateCode
                                    ' County and city are set by display text rather than by
                                    ' value, because the picker rows carry names.
                                    cboResidenceCounty.Text = listedCities(listPicker.SelectedItem).CountyName
                                    cboResidenceCity.Text = listedCities(listPicker.SelectedItem).CityName

                                Else
                                    umeResidenceZip.Focus()
                                End If
                            Else
                                ' Cancel clears the city and the ZIP. The flag is raised while the
                                ' ZIP text is cleared so that the change cannot start another
                                ' lookup.
                                mUpdatingZIP = True
                                cboResidenceCity.SelectedIndex = -1
                                cboResidenceCity.SelectedIndex = -1
                                umeResidenceZip.Text = ""
                                umeResidenceZip.Focus()
                                mUpdatingZIP = False
                            End If
                            listPicker.Dispose()
                        End If
                    End If

                End If
            ElseIf umeResidenceZip.GetText(0).Length > 5 And umeResidenceZip.GetText(0).Length < 9 Then
                ' A partial ZIP of 6 to 8 characters gets a message. Shorter entries are ignored
                ' here without any message.
                MsgBox("The entry for ZIP code is invalid." & ControlChars.CrLf &
                        "Please enter a complete ZIP code.",
                        MsgBoxStyle.Exclamation, "Invalid ZIP code")
                umeResidenceZip.Focus()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' The guard is always released, even after an exception, so later ZIP changes are
            ' processed again.
            mUpdatingZIP = False
            zipCountyCity = Nothing

        End Try

    End Sub
    '******************************************************************************
    ' NAME: Verify
    ' PURPOSE: Verification and Validation for New “Quick” Participant
    '******************************************************************************
    Private Sub Verify()
        ' Runs every form-level check and collects each failure in mBrokenRules. Any failure,
        ' including an unexpected exception, is raised at the end as a single
        ' FormVerificationException, so callers must catch it to show the rules.
        Dim localizer As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
        Dim tmpParticipant As WIC.Participant.Participant = New WIC.Participant.Participant
        Dim applicantAgeCategory As AgeCategory
        Dim memberBrokenRule As Rule
        Dim householdBrokenRule As Rule
        Dim countyCitiesByZip As CountyCityByZipItems
        Dim zipCode As String
        Dim zipFilters As Filters
        Dim localReference As LocalCache.LocalReferenceData
        Dim isCitiesListDifferent As Boolean
        Dim certEndDate, expandedCertEndDate As Date
        Dim daysFromExpandedCertEndDateToNow, daysBetweenExpandedDates As Integer
        Dim daysFromNow As Long
        Dim maxCertEndDate As Date

        Try
            'create the Broken Rules collection
            mBrokenRules = New Rules

            'clear Halo for empty required controls
            ClearHalo()

            'verify Member
            mMember.Verify()

            'IF we have some broken rules...
            If CInt(mMember.BrokenRules.Count) > 0 Then
                ' The member's own Verify fills its BrokenRules, and these are copied into the
                ' form collection so all problems are reported together.
                memberBrokenRule = New Rule
                'Loop through the array of broken rules
                For Each memberBrokenRule In mMember.BrokenRules
                    'add to Broken Rules collection
                    mBrokenRules.Add(memberBrokenRule)
                Next
            End If

            'Verify that the WicCategory is not blank
            If cboWICCategory.SelectedValue Is Nothing Then
                ' Message 10041 is a template whose "{Control Label}" placeholder is replaced with
                ' the field name. The control's Tag identifies which control the rule points to.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, localizer.GetString(10041).Replace("{Control Label}", "WIC Category"), String.Empty, CType(cboWICCategory.Tag, String))
            End If

            'verify Household
            mHousehold.Verify()

            'IF we have some broken rules...
            If CInt(mHousehold.BrokenRules.Count) > 0 Then
                householdBrokenRule = New Rule
                'Loop through the array of broken rules
                For Each householdBrokenRule In mHousehold.BrokenRules
                    'add to Broken Rules collection
                    mBrokenRules.Add(householdBrokenRule)
                Next
            End If

            ' The ZIP is checked again here because the user may have left the county or city
            ' different from what OnZipCodeChange set.
            If umeResidenceZip.Text.Length >= 5 Then
                zipFilters = New Filters
                countyCitiesByZip = New CountyCityByZipItems
                localReference = New LocalCache.LocalReferenceData
                zipCode = umeResidenceZip.GetText(0).Trim
                zipFilters.Add(New Filter("ZipCode", OperatorType.Equal, zipCode))
                localReference.GetData(LocalCache.LocalReferenceData.TableEnum.CountyCityByZip,
                                       WIC.Utilities.Mapping.CountyCityByZipMapping.GetMappings, countyCitiesByZip, zipFilters)
                ' Uses the same 9-to-5 digit fallback as OnZipCodeChange, so a ZIP+4 with no rows
                ' of its own is checked against its 5-digit base.
                If countyCitiesByZip.Count = 0 And zipCode.Length > 5 Then
                    zipCode = zipCode.Substring(0, 5)

                    zipFilters = New Filters
                    zipFilters.Add(New Filter("ZipCode", OperatorType.Equal, zipCode))

                    localReference.GetData(LocalCache.LocalReferenceData.TableEnum.CountyCityByZip,
                                       WIC.Utilities.Mapping.CountyCityByZipMapping.GetMappings, countyCitiesByZip, zipFilters)
                End If
                If countyCitiesByZip.Count = 0 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, "ZIP code '" & zipCode & "' is unknown.",
                                     String.Empty, "ResidenceZip")
                Else
                    isCitiesListDifferent = True
                    For Each countyCity As CountyCityByZip In countyCitiesByZip
                        ' The ZIP passes if any of its rows matches both the displayed city name
                        ' and the displayed county name.
                        If countyCity.CityName = cboResidenceCity.Text And countyCity.CountyName = cboResidenceCounty.Text Then
                            isCitiesListDifferent = False
                        End If
                    Next
                    If isCitiesListDifferent Then
                        ' Only the first five digits are quoted in this message, whichever form of
                        ' the ZIP was looked up.
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, "ZIP code '" & zipCode.Substring(0, 5) & "'" &
                                         " is invalid for the city and county.", String.Empty, "ResidenceZip")
                    End If
                End If
            End If

            'Verify that the VOCCertificationEndDate is not blank if the appHasVOCDoc is checked
            If chkAppHasVOCDoc.Checked And uccVOCCertEndDate.Value Is DBNull.Value Then
                ' A certification end date is required when the applicant has a VOC document.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, localizer.GetString(10041).Replace("{Control Label}", "Certification End Date"), String.Empty, "VOCCertEndDate")
            End If
            'Verify that the Initial Contact Date is not blank if the appHasVOCDoc is not checked
            If Not chkAppHasVOCDoc.Checked And (btnInitialContact.Enabled AndAlso mInitialContact.InitialContactDate = Nothing) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, localizer.GetString(10032).Replace("{Control Label}", btnInitialContact.Text), String.Empty, CType(btnInitialContact.Tag, String))
            End If


            'Verify that the Race is not blank
            If btnRaceEthnicity.Enabled And mRacialCode = "" Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, localizer.GetString(10032).Replace("{Control Label}", btnRaceEthnicity.Text), String.Empty, CType(btnRaceEthnicity.Tag, String))
            End If

            ' The VOC end date is checked against the category's business-rule limit. A temporary
            ' participant is built from the date of birth, or from today when the date of birth is
            ' blank, together with the chosen category.
            If chkAppHasVOCDoc.Checked And Not uccVOCCertEndDate.Value Is DBNull.Value Then
                tmpParticipant.Member = New Member
                If Not uccDateOfBirth.Value Is DBNull.Value Then
                    tmpParticipant.Member.DateOfBirth = uccDateOfBirth.Value
                Else
                    tmpParticipant.Member.DateOfBirth = Date.Today
                End If
                tmpParticipant.Certification = New Certification
                tmpParticipant.Certification.WicStatusCode = cboWICCategory.SelectedValue

                certEndDate = uccVOCCertEndDate.Value
                ' For example, an end date 40 days ahead gives daysFromNow = 40, which fails if
                ' the category's business rule allows 30 days.
                daysFromNow = DateDiff(DateInterval.Day, Date.Today, certEndDate)
                expandedCertEndDate = certEndDate
                ' for verification of days valid per category, start with dates after expansion
                tmpParticipant.DetermineCertEndDate(expandedCertEndDate, False)

                daysBetweenExpandedDates = DateDiff(DateInterval.Day, certEndDate, expandedCertEndDate)
                daysFromExpandedCertEndDateToNow = DateDiff(DateInterval.Day, Date.Today, expandedCertEndDate)

                maxCertEndDate = Nothing
                ' For infants, an end date in the past or beyond the configured number of days
                ' fails with message 10025. Its "business rule value" text is replaced with that
                ' number of days.
                If CStr(cboWICCategory.SelectedValue) = Enums.WicStatusCode.Infant Then
                    If certEndDate < Date.Today Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, localizer.GetString(10025).Replace("business rule value", LocalCache.BusinessRules.GetDaysVocValidForInfant), String.Empty, "VOCCertEndDate")
                    ElseIf Not (daysFromNow >= 0 And daysFromNow <= LocalCache.BusinessRules.GetDaysVocValidForInfant) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, localizer.GetString(10025).Replace("business rule value", LocalCache.BusinessRules.GetDaysVocValidForInfant), String.Empty, "VOCCertEndDate")
                    End If
                End If

                ' For children, the same day limit applies. In addition, the end date may not be
                ' after the date the child becomes categorically ineligible, as computed from the
                ' category and date of birth.
                If CStr(cboWICCategory.SelectedValue) = Enums.WicStatusCode.Child Then
                    If certEndDate < Date.Today Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, localizer.GetString(10025).Replace("business rule value", LocalCache.BusinessRules.GetDaysVocValidForChild), String.Empty, "VOCCertEndDate")
                    ElseIf Not (daysFromNow >= 0 And daysFromNow <= LocalCache.BusinessRules.GetDaysVocValidForChild) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, localizer.GetString(10025).Replace("business rule value", LocalCache.BusinessRules.GetDaysVocValidForChild), String.Empty, "VOCCertEndDate")
                    ElseIf tmpParticipant.Member.DateOfBirth <> Nothing Then
                        maxCertEndDate = ParticipantUtils.GetCategoricalIneligibilityDate(cboWICCategory.SelectedValue, tmpParticipant.Member.DateOfBirth)
                        If certEndDate > maxCertEndDate Then
                            ' This rule is tied to "CertificationEndDate", while the other VOC
                            ' date rules use "VOCCertEndDate".
                            mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Certification end date must be less than or equal to categorical ineligibility date " & maxCertEndDate, String.Empty, "CertificationEndDate")
                        End If
                    End If
                End If

            End If

            ' check wic category with dob
            applicantAgeCategory = New AgeCategory
            If Not cboWICCategory.SelectedValue Is Nothing Then
                ' The category is checked against the member's date of birth rather than the date
                ' control. An empty AgeCategoryId means the category does not fit that age.
                applicantAgeCategory = ParticipantUtils.GetAgeCategory(cboWICCategory.SelectedValue, mMember.DateOfBirth)
                If applicantAgeCategory.AgeCategoryId.Length = 0 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, "WIC Category is not valid for client’s date of birth (" &
                                     mMember.DateOfBirth.ToShortDateString & ")", String.Empty, "WicStatusCode")
                Else
                    applicantAgeCategory = Nothing
                End If
            End If

            'throw our collection of broken rules
        Catch ex As Exception
            ' An unexpected exception is turned into a broken rule, so callers always receive
            ' FormVerificationException rather than the original exception.
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "") ' System Error tracking
        Finally
            ' Raising from Finally means the exception is thrown both after normal checking and
            ' after a caught error, whenever at least one rule has been collected.
            If CInt(mBrokenRules.Count) > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
            localizer = Nothing
            tmpParticipant = Nothing
        End Try
    End Sub 'verify

End Class
