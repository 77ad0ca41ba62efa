' Prepares the applicant prescreening form by filling its input controls and binding its lookup
' lists. Initialize has two branches keyed by HouseholdId. With no household it sets blank fields
' and defaults, optionally seeded from ParticipantListItem. With a household it fetches that
' household into mHousehold, binds its county and city lists, and copies its address,
' representative, phone and language values. The Load routines each read a reference table from
' the local cache, filter and sort it, and bind it to one combo box. PopulateResidenceZIP derives
' the ZIP from the chosen county and city and asks the user to pick one when several match.
#Region " Imports "

Imports WIC
Imports WIC.Common
Imports WIC.LocalCache
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Windows.Common
Imports Wic.Windows.Security
Imports Wic.Participant

#End Region

Partial Public Class frmPrescreenApplicant
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Class-level variables used for property procedures "

#End Region

#Region " Properties "

    ''' <summary>
    ''' Pass-through to mStateWicIdCollection with no checks. The attribute marks the member as not
    ''' CLS-compliant.
    ''' </summary>
    <CLSCompliant(False)> _
Public Property StateWicIdCollection() As Hashtable
        Get
            Return mStateWicIdCollection
        End Get
        Set(ByVal value As Hashtable)
            mStateWicIdCollection = value

        End Set
    End Property

    ''' <summary>
    ''' Chooses the mode of Initialize. Any non-empty value is passed to GetHousehold, and the form
    ''' is filled from that household. Nothing takes the new-applicant branch too, because VB's
    ''' string = treats Nothing as equal to String.Empty.
    ''' </summary>
    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal value As String)
            mHouseholdId = value
        End Set
    End Property

    ''' <summary>
    ''' Read by Initialize only when HouseholdId is empty. It then seeds the name, birth date and
    ''' gender. The household branch ignores it.
    ''' </summary>
    Public Property ParticipantListItem() As ParticipantListItem
        Get
            Return mParticipantListItem
        End Get
        Set(ByVal value As ParticipantListItem)
            mParticipantListItem = value
        End Set
    End Property


#End Region

#Region " Methods "

    '**************************
    '*** Initialize methods ***
    '**************************

    Private Sub Initialize()
        ' Sets every input control to its starting value and then runs a tail shared by both
        ' branches: the race button, race and tribal codes, and staff visibility. The Catch only
        ' rethrows, so any failure, including one from GetHousehold, reaches the caller.
        Try

            Me.Text = "Applicant Prescreening"

            If HouseholdId = String.Empty Then

                ' Creating a new member that is not in a household
                txtLastName.Text = String.Empty
                txtFirstName.Text = String.Empty
                txtMiddleInitial.Text = String.Empty
                txtResidenceAddress.Text = String.Empty
                cboResidenceCity.SelectedIndex = -1
                umeResidenceZip.Text = String.Empty
                uccDateOfBirth.Value = System.DBNull.Value
                cboGender.SelectedIndex = -1
                cboWICCategory.SelectedIndex = -1
                txtMailingAddress.Text = String.Empty
                txtMailingCity.Text = String.Empty
                umeMailingZip.Text = String.Empty
                txtAuthRepLast.Text = String.Empty
                txtAuthRepFirst.Text = String.Empty
                txtAuthRepMI.Text = String.Empty
                chkAppHasVOCDoc.Checked = False
                uccVOCCertEndDate.Value = System.DBNull.Value
                umeTelephone1.Text = String.Empty
                txtComment1.Text = String.Empty
                umeTelephone2.Text = String.Empty
                txtComment2.Text = String.Empty

                cboLanguage2.SelectedIndex = -1

                chkLanguage2Read.Checked = False
                chkLanguage2Spoken.Checked = False
                chkNeedInterpreter.Checked = False
                chkScheduleAppt.Checked = False
                ' Correspondence preference and first language both start at mDefaultLanguage.
                ' These values are matched against the bound lists' value members.
                cboCorrespondencePreference.SelectedValue = mDefaultLanguage
                cboLanguage1.SelectedValue = mDefaultLanguage

                ' Read and Spoken are ticked only when the first-language combo ends up with a
                ' selected value, for example when mDefaultLanguage matches an item in its list.
                ' Otherwise both stay unticked.
                If cboLanguage1.SelectedValue IsNot Nothing Then
                    chkLanguage1Read.Checked = True
                Else
                    chkLanguage1Read.Checked = False
                End If
                If cboLanguage1.SelectedValue IsNot Nothing Then
                    chkLanguage1Spoken.Checked = True
                Else
                    chkLanguage1Spoken.Checked = False
                End If
                ' Both state boxes start at the state profile's code. LoadResidenceCounty falls
                ' back to this text when it is called without a state.
                umeMailingState.Text = mStateProfile.StateCode
                umeResidenceState.Text = mStateProfile.StateCode
                cboClinicAssigned.SelectedValue = mCurrentClinicId
                ucboHeardAboutWIC.Value = Nothing
                cboStaffMember.SelectedValue = mCurrentStaff

                ' The business rule picks which follow-up radio button starts checked. It is
                ' called up to three times rather than stored. A value matching none of the three
                ' options leaves all three radio buttons as they were.
                If BusinessRules.GetScreenAfterPrescreen() = frmCreateParticipantWizard.AfterPrescreenOptions.AddAnotherMember Then
                    rdoAddAnotherMember.Checked = True
                ElseIf BusinessRules.GetScreenAfterPrescreen() = frmCreateParticipantWizard.AfterPrescreenOptions.GoBackToParticpantList Then
                    rdoReturnToParticipantList.Checked = True
                ElseIf BusinessRules.GetScreenAfterPrescreen() = frmCreateParticipantWizard.AfterPrescreenOptions.OpenParticipantFolder Then
                    rdoOpenParticipantFolder.Checked = True
                End If

                ' Date.Today is converted implicitly to a String for the label. VB's conversion
                ' drops the midnight time part, so only the date shows.
                lblAppDatTimeValue.Text = Date.Today

                ' If ParticipantListItem has been selected then populate the control
                If mParticipantListItem IsNot Nothing Then
                    txtLastName.Text = mParticipantListItem.LastName
                    txtFirstName.Text = mParticipantListItem.FirstName
                    txtMiddleInitial.Text = mParticipantListItem.MiddleInitial
                    uccDateOfBirth.Value = mParticipantListItem.DateOfBirth

                    ' Gender is matched by value against the ExternalID column that LoadGender
                    ' binds.
                    cboGender.SelectedValue = mParticipantListItem.Gender
                End If
            Else

                ' Adding another member to a selected household
                txtLastName.Text = String.Empty
                ' Only member-specific fields are cleared here: name, birth date, gender,
                ' category, VOC and appointment. Address, representative, phone and language
                ' fields are copied from the household below.
                txtFirstName.Text = String.Empty
                txtMiddleInitial.Text = String.Empty
                uccDateOfBirth.Value = System.DBNull.Value

                ' The household is loaded here, before the residence city and county lists are
                ' bound.
                mHousehold = ServiceAgents.Instance.ParticipantServicesAgent.GetHousehold(HouseholdId)

                ' The city list is filtered by the household's county code and the county list by
                ' its state. Both loads end with SelectedIndex -1, so they must run before the
                ' SelectedValue assignments below can find the household's codes.
                LoadResidenceCity(mHousehold.CountyCode)
                LoadResidenceCounty(mHousehold.State)

                cboGender.SelectedIndex = -1
                cboWICCategory.SelectedIndex = -1

                chkAppHasVOCDoc.Checked = False
                uccVOCCertEndDate.Value = System.DBNull.Value
                chkScheduleAppt.Checked = False

                txtResidenceAddress.Text = mHousehold.Address
                umeResidenceState.Text = mHousehold.State
                ' LoadResidenceCounty has reattached its SelectedIndexChanged handler by now, so
                ' this assignment can raise cboResidenceCounty_SelectedIndexChanged.
                cboResidenceCounty.SelectedValue = mHousehold.CountyCode

                ' The household's LegalMunicipalityCode is matched against the LocalMunicipalityId
                ' value member bound by LoadResidenceCity.
                cboResidenceCity.SelectedValue = mHousehold.LegalMunicipalityCode
                umeResidenceZip.Text = mHousehold.Zip
                txtMailingAddress.Text = mHousehold.MailAddress
                txtMailingCity.Text = mHousehold.MailCity
                umeMailingState.Text = mHousehold.MailState
                umeMailingZip.Text = mHousehold.MailZip
                txtAuthRepLast.Text = mHousehold.AuthRepLastName
                txtAuthRepFirst.Text = mHousehold.AuthRepFirstName
                txtAuthRepMI.Text = mHousehold.AuthRepMiddleInitial
                ' These four combos receive the same household values that the LoadAuthRep
                ' routines pass into their Load calls.
                ucboRelationshipRepresentative.Value = mHousehold.AuthRepRelationship
                ucboMaritalStatus.Value = mHousehold.AuthRepMaritalStatus
                ucboEducationLevel.Value = mHousehold.AuthRepEducationLevel
                ucboRegisterToVote.Value = mHousehold.AuthRepRegisterToVote
                ucboHeardAboutWIC.Value = mHousehold.LearnedOfWicCode
                umeTelephone1.Text = mHousehold.Telephone1
                txtComment1.Text = mHousehold.TelephoneCommentOne
                umeTelephone2.Text = mHousehold.Telephone2
                txtComment2.Text = mHousehold.TelephoneCommentTwo
                cboLanguage1.SelectedValue = mHousehold.Language1Code

                ' Each language and interpreter flag is copied one-to-one from the household's
                ' Boolean.
                If mHousehold.Language1Read Then
                    chkLanguage1Read.Checked = True
                Else
                    chkLanguage1Read.Checked = False
                End If

                If mHousehold.Language1Spoken Then
                    chkLanguage1Spoken.Checked = True
                Else
                    chkLanguage1Spoken.Checked = False
                End If
                cboLanguage2.SelectedValue = mHousehold.Language2Code

                If mHousehold.Language2Read Then
                    chkLanguage2Read.Checked = True
                Else
                    chkLanguage2Read.Checked = False
                End If

                If mHousehold.Language2Spoken Then
                    chkLanguage2Spoken.Checked = True
                Else
                    chkLanguage2Spoken.Checked = False
                End If

                If mHousehold.IsInterpreterNeeded Then
                    chkNeedInterpreter.Checked = True
                Else
                    chkNeedInterpreter.Checked = False
                End If

                ' Clinic and staff always come from the current session fields, never from the
                ' household.
                cboClinicAssigned.SelectedValue = mCurrentClinicId
                cboStaffMember.SelectedValue = mCurrentStaff

                If BusinessRules.GetScreenAfterPrescreen() = frmCreateParticipantWizard.AfterPrescreenOptions.AddAnotherMember Then
                    rdoAddAnotherMember.Checked = True
                ElseIf BusinessRules.GetScreenAfterPrescreen() = frmCreateParticipantWizard.AfterPrescreenOptions.GoBackToParticpantList Then
                    rdoReturnToParticipantList.Checked = True
                ElseIf BusinessRules.GetScreenAfterPrescreen() = frmCreateParticipantWizard.AfterPrescreenOptions.OpenParticipantFolder Then
                    rdoOpenParticipantFolder.Checked = True
                End If

                lblAppDatTimeValue.Text = Date.Today

            End If

            ' Shared tail for both branches. The race button is enabled only when the business
            ' rule allows it on prescreen.
            btnRaceEthnicity.Enabled = BusinessRules.IsRaceButtonEnabledOnPrescreen()
            ' Race and tribal codes are reset on every initialization, so nothing chosen in an
            ' earlier run carries over.
            mRacialCode = ""
            mTribalCode = ""

            'To hide staff name in Prescreen when business rules is set
            If BusinessRules.GetClnDefaultStaffID() Then
                cboStaffMember.Enabled = False
                cboStaffMember.Visible = False
                lblStaffMember.Enabled = False
                lblStaffMember.Visible = False
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Binds the county combo to the cached County table filtered by state. It uses residenceState
    ''' when given, otherwise the residence-state text box, and adds no filter when both are empty.
    ''' For example, Initialize passes the household's State, which gives that state's counties
    ''' sorted by Name.
    ''' </summary>
    Private Sub LoadResidenceCounty(Optional ByVal residenceState As String = "")

        ' The new object is replaced by the Search result before binding. The Finally block only
        ' drops the local reference; the combo keeps its own DataSource.
        Dim counties As New WIC.Utilities.Counties
        Try
            ' The change handler is detached so that binding and the reset to -1 do not trigger
            ' county-change logic. It is reattached only when the whole load succeeds.
            RemoveHandler cboResidenceCounty.SelectedIndexChanged, AddressOf cboResidenceCounty_SelectedIndexChanged

            Dim referenceData As New LocalCache.LocalReferenceData
            Dim countyCache As New WIC.Utilities.Counties
            ' The whole County table is read into countyCache, since no filter is passed here.
            ' Filtering happens in memory through Search.
            referenceData.GetData(LocalCache.LocalReferenceData.TableEnum.County, _
                           WIC.Utilities.Mapping.CountyMapping.GetMappings, _
                           countyCache, Nothing, False)

            Dim filters As New Filters
            If residenceState = String.Empty Then
                If Not umeResidenceState.Text = String.Empty Then
                    'get all counties for this state
                    filters.Add(New Filter("StateCode", OperatorType.Equal, umeResidenceState.Text), ComparerType.And)
                End If
            Else
                'get all counties for this state
                filters.Add(New Filter("StateCode", OperatorType.Equal, residenceState), ComparerType.And)
            End If

            counties = countyCache.Search(filters)

            counties.Sort("Name", SortDirection.Ascending)

            referenceData = Nothing
            filters = Nothing

            With cboResidenceCounty
                ' A fresh BindingContext gives this combo its own currency manager, so its
                ' position is not shared with other controls bound to a list.
                .BindingContext = New System.Windows.Forms.BindingContext
                .DataSource = counties
                .ValueMember = "CountyCode"
                .DisplayMember = "Name"
                .SelectedIndex = -1
            End With
            AddHandler cboResidenceCounty.SelectedIndexChanged, AddressOf cboResidenceCounty_SelectedIndexChanged
        Catch ex As Exception
            Throw ex
        Finally
            ' Ensure that the business object is freed
            counties = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds the WIC category combo to the full WicStatus table, unfiltered and in cache order,
    ''' using WicStatusCode as value. Its change handler is detached during binding and reattached
    ''' only on success, as in LoadResidenceCounty.
    ''' </summary>
    Private Sub LoadWicCategory()

        Dim wicStatuses As New WicStatuses
        Try
            RemoveHandler cboWICCategory.SelectedIndexChanged, AddressOf cboWICCategory_SelectedIndexChanged

            Dim referenceData As New LocalCache.LocalReferenceData
            referenceData.GetData(LocalCache.LocalReferenceData.TableEnum.WicStatus, _
                           Common.Mapping.WicStatusMapping.GetMappings, _
                           wicStatuses, Nothing, False)

            With cboWICCategory
                .BindingContext = New System.Windows.Forms.BindingContext
                .DataSource = wicStatuses
                .ValueMember = "WicStatusCode"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
            AddHandler cboWICCategory.SelectedIndexChanged, AddressOf cboWICCategory_SelectedIndexChanged
        Catch ex As Exception
            Throw ex
        Finally
            ' Ensure that the business object is freed
            wicStatuses = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Binds the city combo to the cached municipalities for one county. It uses householdCounty
    ''' when given, otherwise the county currently selected, and adds no filter when neither exists.
    ''' Unlike the county loader, it does not detach any handler while binding.
    ''' </summary>
    Private Sub LoadResidenceCity(Optional ByVal householdCounty As String = "")

        Dim cities As New WIC.Utilities.LocalMunicipalities
        Dim municipal As New WIC.Utilities.LocalMunicipalities
        Dim referenceData As New LocalCache.LocalReferenceData
        Dim filters As New Filters
        Try

            referenceData.GetData(LocalCache.LocalReferenceData.TableEnum.LocalMunicipality, _
                       WIC.Utilities.Mapping.LocalMunicipalityMapping.GetMappings, _
                       municipal, Nothing, False)

            If householdCounty = String.Empty Then
                ' SelectedValue is an Object holding the county code. CType converts it so the
                ' filter compares strings.
                If Not Me.cboResidenceCounty.SelectedValue Is Nothing Then
                    filters.Add(New Filter("CountyCode", OperatorType.Equal, CType(Me.cboResidenceCounty.SelectedValue, String)), ComparerType.And)
                End If
            Else
                filters.Add(New Filter("CountyCode", OperatorType.Equal, householdCounty), ComparerType.And)
            End If

            cities = municipal.Search(filters)

            cities.Sort("Name", SortDirection.Ascending)

            referenceData = Nothing
            filters = Nothing


            With cboResidenceCity
                .BindingContext = New System.Windows.Forms.BindingContext
                .DataSource = cities
                .ValueMember = "LocalMunicipalityId"
                .DisplayMember = "Name"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        Finally
            ' Ensure that the business object is freed
            cities = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Derives the residence ZIP from the selected county and city using the CountyCity table. Here
    ''' the filters are passed into GetData rather than applied by Search. Nothing is looked up
    ''' unless both selections have non-empty values and neither mUpdatingZIP nor mUpdatingCounty is
    ''' set.
    ''' </summary>
    Private Sub PopulateResidenceZIP()

        Dim zips As New WIC.Utilities.CountyCityByZipItems
        Dim referenceData As New LocalCache.LocalReferenceData
        Dim filters As New Filters
        Try
            ' The inner And and Not operators do not short-circuit. That is harmless here because
            ' the AndAlso null checks run first.
            If cboResidenceCounty.SelectedValue IsNot Nothing AndAlso cboResidenceCity.SelectedValue IsNot Nothing AndAlso (cboResidenceCounty.SelectedValue.ToString <> "" And cboResidenceCity.SelectedValue.ToString <> "" And Not mUpdatingZIP And Not mUpdatingCounty) Then
                filters.Add(New Filter("CountyCd", OperatorType.Equal, cboResidenceCounty.SelectedValue.ToString), ComparerType.And)
                filters.Add(New Filter("LocalMunicipalityID", OperatorType.Equal, cboResidenceCity.SelectedValue.ToString), ComparerType.And)
                referenceData.GetData(LocalCache.LocalReferenceData.TableEnum.CountyCity, WIC.Utilities.Mapping.CountyCityByZipMapping.GetMappings, zips, filters, False)
                If Not zips Is Nothing Then
                    ' With a single match, the ZIP is replaced only when the text is shorter than
                    ' five characters or its first five differ. For example, "" with ZipCode
                    ' "12345" becomes "123450000", while "123456789" stays unchanged.
                    If zips.Count = 1 Then
                        If umeResidenceZip.Text.Length < 5 OrElse umeResidenceZip.Text.Substring(0, 5) <> zips(0).ZipCode Or umeResidenceZip.Text.Length < 5 Then
                            umeResidenceZip.Text = zips(0).ZipCode & "0000"
                        End If
                    ElseIf zips.Count > 1 Then
                        ' This flag stays True when no listed ZIP matches the current text, and
                        ' True means the picker must be shown. A match clears it and ends the
                        ' loop, and the current ZIP is then kept.
                        Dim foundSelectedZip As Boolean = True
                        zips.Sort("ZipCode", SortDirection.Ascending)
                        Dim zipString As String = ""
                        Dim selectionCount As Integer = 0
                        For Each zip As WIC.Utilities.CountyCityByZip In zips
                            If umeResidenceZip.Text.Length >= 5 AndAlso umeResidenceZip.Text.Substring(0, 5) = zip.ZipCode Then
                                'This zip code is valid and selected
                                foundSelectedZip = False
                                Exit For
                            Else
                                ' Duplicates are skipped with a substring search on the
                                ' pipe-joined text. For example, 11111, 22222, 11111 gives
                                ' "|11111|22222" with selectionCount 2.
                                If zipString.IndexOf(zip.ZipCode) = -1 Then
                                    'this zip has not already been added to the list
                                    zipString += "|" & zip.ZipCode
                                    selectionCount += 1
                                End If
                            End If
                        Next
                        ' Drops the leading pipe, so "|11111|22222" becomes "11111|22222", the
                        ' form that frmListPicker and Split expect.
                        If zipString.Length > 1 Then zipString = zipString.Substring(1)
                        If foundSelectedZip Then
                            Dim zipChooserForm As New frmListPicker(cboResidenceCity.Text & " spans multiple ZIP codes." & ControlChars.NewLine & _
                              "Please select a ZIP code from the list and click OK" & ControlChars.NewLine & _
                              "or click Cancel and select a different city.", zipString, "ZIP Codes", Me.Text, Me.Icon)
                            If zipChooserForm.ShowDialog() = DialogResult.OK Then
                                ' The chosen index is used against the list of unique ZIP codes
                                ' offered. It is accepted only if it falls inside the number of
                                ' entries listed.
                                If zipChooserForm.SelectedItem >= 0 And zipChooserForm.SelectedItem < selectionCount Then
                                    ' The index is used against the same split list. For example,
                                    ' index 1 on "11111|22222" sets "222220000".
                                    umeResidenceZip.Text = zipString.Split("|"c)(zipChooserForm.SelectedItem) & "0000"
                                Else
                                    cboResidenceCity.Focus()
                                End If
                            Else
                                ' Cancel clears both the city and the ZIP and returns focus to the
                                ' city, so the user can choose a different city.
                                cboResidenceCity.SelectedIndex = -1
                                cboResidenceCity.SelectedIndex = -1
                                umeResidenceZip.Text = ""
                                cboResidenceCity.Focus()
                            End If
                            zipChooserForm.Dispose()
                        End If
                    Else
                        ' An empty result means the county and city pair has no ZIP row. The field
                        ' is cleared and the user is told to contact the help desk.
                        umeResidenceZip.Text = ""
                        MsgBox("The ZIP code for this city must be added to the database. Please contact the help desk.", MsgBoxStyle.Exclamation, Me.Text)
                    End If
                Else
                    umeResidenceZip.Text = ""
                    MsgBox("The ZIP code for this city must be added to the database. Please contact the help desk.", MsgBoxStyle.Exclamation, Me.Text)
                End If
            Else
                ' When the lookup is skipped for a missing county or city, the ZIP is cleared. It
                ' is left untouched while either update flag is set.
                If Not mUpdatingZIP And Not mUpdatingCounty Then
                    umeResidenceZip.Text = ""
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Ensure that the business object is freed
            zips = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Binds genders from the dictionary with ExternalID as value. Initialize relies on that column
    ''' when it assigns a participant's Gender.
    ''' </summary>
    Private Sub LoadGender()
        Dim genders As DictionaryListItems
        Try
            genders = Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.Gender, False, False)
            With cboGender
                .BindingContext = New System.Windows.Forms.BindingContext
                .DataSource = genders
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        Finally
            genders = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Reads the whole ReferenceDictionaryItem table, keeps active rows in the HOWHEARD category,
    ''' and sorts them by SortValue. Unlike the loaders above, it reports errors through
    ''' HandleException instead of rethrowing.
    ''' </summary>
    Private Sub LoadHeardAboutWIC()
        Try
            Dim contactTypes As New WIC.Utilities.ReferenceDictionaryItems
            Dim referenceData As New LocalCache.LocalReferenceData
            referenceData = New LocalCache.LocalReferenceData
            referenceData.GetData(LocalCache.LocalReferenceData.TableEnum.ReferenceDictionaryItem, _
                            WIC.Utilities.Mapping.ReferenceDictionaryItemMapping.GetMappings, _
                            contactTypes, Nothing, False)
            Dim filters As New Filters
            filters.Add(New Filter("Category", OperatorType.Equal, "HOWHEARD"), ComparerType.And)
            filters.Add(New Filter("IsActive", OperatorType.Equal, True), ComparerType.And)

            contactTypes = contactTypes.Search(filters)
            contactTypes.Sort("SortValue", SortDirection.Ascending)

            ' This replaces the form's BindingContext rather than the combo's. Controls that set
            ' their own context, such as the combos bound above, are not affected.
            Me.BindingContext = New System.Windows.Forms.BindingContext
            With ucboHeardAboutWIC
                .DataSource = contactTypes
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With

            'Need to set the dropdownwidth to re-adjust; Triggers InitializeLayout event again.
            'Reset Dropdownwidth only for variable sized descriptions
            ' (Accomodating new Heard about WIC descriptions)
            ucboHeardAboutWIC.DropDownWidth = ucboHeardAboutWIC.CalculateDropdownWidth

        Catch ex As Exception
            ' Failures are reported on this form instead of being thrown to the caller.
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the representative-relationship list, passing the household's stored value as Load's
    ''' last argument, or Nothing when no household is loaded. It then hides inactive rows. Errors
    ''' are shown on this form and not thrown.
    ''' </summary>
    Private Sub LoadAuthRepRelationship()
        Dim authRepRelationship As Object = Nothing
        Try
            If Not mHousehold Is Nothing Then
                authRepRelationship = mHousehold.AuthRepRelationship
            End If
            ucboRelationshipRepresentative.Load(LocalCache.Dictionary.DictionaryCategoryEnum.AuthRepRelationship, False, True, authRepRelationship)
            ucboRelationshipRepresentative.HideInactiveRows()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not authRepRelationship Is Nothing Then
                authRepRelationship = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as LoadAuthRepRelationship, for the MaritalStatus dictionary and the
    ''' household's AuthRepMaritalStatus.
    ''' </summary>
    Private Sub LoadAuthRepMaritalStatus()
        Dim authRepMaritalStatus As Object = Nothing
        Try
            If Not mHousehold Is Nothing Then
                authRepMaritalStatus = mHousehold.AuthRepMaritalStatus
            End If

            ucboMaritalStatus.Load(LocalCache.Dictionary.DictionaryCategoryEnum.MaritalStatus, False, True, authRepMaritalStatus)
            ucboMaritalStatus.HideInactiveRows()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not authRepMaritalStatus Is Nothing Then
                authRepMaritalStatus = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the EducationLevel dictionary, passing the household's
    ''' AuthRepEducationLevel when a household is loaded.
    ''' </summary>
    Private Sub LoadAuthRepEducationLevel()
        Dim authRepEducationLevel As Object = Nothing
        Try
            If Not mHousehold Is Nothing Then
                authRepEducationLevel = mHousehold.AuthRepEducationLevel
            End If
            ucboEducationLevel.Load(LocalCache.Dictionary.DictionaryCategoryEnum.EducationLevel, False, True, authRepEducationLevel)
            ucboEducationLevel.HideInactiveRows()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not authRepEducationLevel Is Nothing Then
                authRepEducationLevel = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the register-to-vote combo. It uses the YesNoDeclinedToAnswer dictionary
    ''' and passes AuthRepRegisterToVote when a household is loaded.
    ''' </summary>
    Private Sub LoadAuthRepRegisterToVote()
        Dim authRepRegisterToVote As Object = Nothing
        Try
            If Not mHousehold Is Nothing Then
                authRepRegisterToVote = mHousehold.AuthRepRegisterToVote
            End If
            Me.ucboRegisterToVote.Load(LocalCache.Dictionary.DictionaryCategoryEnum.YesNoDeclinedToAnswer, False, True, authRepRegisterToVote)
            Me.ucboRegisterToVote.HideInactiveRows()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not authRepRegisterToVote Is Nothing Then
                authRepRegisterToVote = Nothing
            End If
        End Try
    End Sub


#End Region


End Class
