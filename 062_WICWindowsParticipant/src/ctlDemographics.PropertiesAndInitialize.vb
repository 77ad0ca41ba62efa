' Backs the participant demographics control: state properties, an entry point that applies the
' default-staff rule and then loads state, and three staged initializers. Each initializer fills
' one group of reference lists and sets its done flag last. The initializers catch errors and pass
' them to the parent form's exception handler, so a failure leaves that flag unset.
' OnZipCodeChange matches the residence ZIP against cached county/city/ZIP reference rows. It
' fills state, county and city when one row matches and offers a list picker when several do, with
' flags guarding it against re-entry.
Imports WIC.Participant
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports Wic.Charting
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common.Utilities
Imports Infragistics.Win.UltraWinMaskedEdit

Partial Public Class ctlDemographics
    Inherits ctlParticipantControlBase

#Region " Member Variables "

#End Region

#Region " Controls "

#End Region

#Region " Public Properties "

    Public Property StaffID() As String
        Get
            Return mStaffID
        End Get
        Set(ByVal Value As String)
            mStaffID = Value
        End Set
    End Property

    Public Property IsIncomeChanged() As Boolean
        Get
            Return mIsIncomeChanged
        End Get
        Set(ByVal Value As Boolean)
            mIsIncomeChanged = Value
        End Set
    End Property

    Public Property IsIncomeEligible() As Boolean
        Get
            Return mIsIncomeEligible
        End Get
        Set(ByVal Value As Boolean)
            mIsIncomeEligible = Value
        End Set
    End Property

    ''' <summary>
    ''' Read from the tab control on every call, not cached; if no tab is selected, SelectedTab is
    ''' Nothing and reading Text throws, so read it only while a tab is selected.
    ''' </summary>
    Public ReadOnly Property SelectedTabText() As String
        Get
            Return utcDemographics.SelectedTab.Text
        End Get
    End Property


    Public Property EbtHouseholdAccount() As EBTHouseholdAccount
        Get
            Return mEbtHouseholdAccount
        End Get
        Set(ByVal Value As EBTHouseholdAccount)
            mEbtHouseholdAccount = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only, so only code inside the class can assign the primary cardholder owner.
    ''' </summary>
    Public ReadOnly Property EbtHouseholdAccountPrimaryCardholderOwner() As EBTHouseholdAccountCardholderOwner
        Get
            Return mEbtHouseholdAccountPrimaryCardholderOwner
        End Get
    End Property

    ''' <summary>
    ''' Read-only like the primary owner; callers cannot replace it through the control.
    ''' </summary>
    Public ReadOnly Property EbtHouseholdAccountAlternateCardholderOwner() As EBTHouseholdAccountCardholderOwner
        Get
            Return mEbtHouseholdAccountAlternateCardholderOwner
        End Get
    End Property

    Public Property MiEBTHHDemoClicked() As Boolean
        Get
            Return mMiEBTHHDemoClicked
        End Get
        Set(ByVal Value As Boolean)
            mMiEBTHHDemoClicked = Value
        End Set
    End Property

    Public Property OriginalParticipant() As WIC.Participant.Participant
        Get
            Return mOriginalParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mOriginalParticipant = Value
        End Set
    End Property

    ''' <summary>
    ''' InitDemo1 also assigns the backing field with the first contact returned for the
    ''' participant.
    ''' </summary>
    Public Property InitialContact As InitialContact
        Get
            Return mInitialContact
        End Get
        Set

            mInitialContact = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' True only when the control runs in the certification guided-script mode.
    ''' </summary>
    Private ReadOnly Property IsGuidedScript() As Boolean
        Get
            Return Mode.Equals(ModeEnum.CertGuidedScript)
        End Get
    End Property

#Region " Public Methods "

    ''' <summary>
    ''' Both radio buttons always share one enabled state, taken from the physically-present rule at
    ''' call time. InitDemo1 also sets them, so whichever runs last decides.
    ''' </summary>
    Public Sub EnablePhysicallyPresentGroup()
        If BusinessRules.IsPhysicallyPresent Then
            radYes.Enabled = True
            radNo.Enabled = True
        Else
            radYes.Enabled = False
            radNo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Default-staff hiding runs before LoadState, and HideMedicaidID runs after it. If LoadState
    ''' throws, HideMedicaidID is skipped and the error goes to the parent form.
    ''' </summary>
    Public Sub Initialize()
        Try
            'Hide the default staff ID label
            If BusinessRules.GetClnDefaultStaffID Then
                cboResource.Enabled = False
                cboResource.Visible = False
                lblResource.Enabled = False
                lblResource.Visible = False
            End If

            LoadState()
            HideMedicaidID()

        Catch ex As Exception
            ' Requires the parent form to be a DRALENIA.BPDS.Windows.Forms.Form. Errors are
            ' reported through it rather than propagated.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The income caption maps frequency "1" to yearly and "52" to weekly; any other value,
    ''' including an empty one, gives monthly.
    ''' </summary>
    Private Sub InitDemo1()
        Try
            'Set the Income caption to yearly, weekly or monthly income
            If BusinessRules.GetIncomeViewFrequency = "1" Then
                grpAnnualIncome.Text = "Yearly Income"
            ElseIf BusinessRules.GetIncomeViewFrequency = "52" Then
                grpAnnualIncome.Text = "Weekly Income"
            Else
                grpAnnualIncome.Text = "Monthly Income"
            End If

            'Load reference data
            mResidencyProofSelectedIndex = -1
            mIdProofSelectedIndex = -1
            LoadResidencyProof()
            LoadWicStatuses()
            LoadGender()
            LoadReason()
            LoadFixedLocationListItems()

            'Hide calculator button and Income group box in view-only mode
            If IsViewOnly Then
                radNo.Enabled = False
                radYes.Enabled = False
                btnIncomeCalculator.Visible = False
                grpAnnualIncome.Visible = False
                lblAnnualIncomeValue.Visible = False
            Else
                radNo.Enabled = True
                radYes.Enabled = True
                btnIncomeCalculator.Visible = True
                grpAnnualIncome.Visible = True
                lblAnnualIncomeValue.Visible = True
            End If

            'Hide copy demographics and same as residence buttons in Add mode
            If (WIC.Common.Utilities.ApplicationMode = ApplicationModeType.Add) Or (WIC.Common.Utilities.ApplicationMode = ApplicationModeType.AddFromAppointment) Then
                btnCopyDemographics.Visible = False
                btnSameAsResidence.Visible = False
            End If

            Dim contactList As New InitialContacts
            contactList = Instance.ParticipantServicesAgent.GetInitialContacts(mParticipant.Member.StateWicId)

            ' Only the first returned contact is used; if none come back, mInitialContact keeps
            ' whatever value it already had.
            If Not IsNothing(contactList) AndAlso contactList.Count > 0 Then
                mInitialContact = contactList.Item(0)
            End If

            ' Set last so the flag is true only when every load above succeeded.
            mInitDemo1 = True

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    Private Sub InitDemo2()
        Try
            'Load reference data
            LoadMedicalHomes()
            LoadHowHeardWic()
            LoadDisability()
            LoadInsuranceType()
            LoadTypeofMedicalHome()
            LoadHardship()
            LoadMedicalClinics()
            LoadMedicalProviders()
            ' Can leave mAgency as Nothing when the participant's agency id is not in the cached
            ' agency table.
            mAgency = GetAgency(mParticipant.Member.AgencyId)
            mInitDemo2 = True

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the whole cached agency table with no filter, then searches it in memory by AgencyId.
    ''' If two rows share id "12", the first row of the search result is returned; with no match the
    ''' result is Nothing, not the empty Agency created above.
    ''' </summary>
    Private Function GetAgency(agencyId As String) As Agency

        Dim agencyList As New Agencies
        Dim foundAgency As New Agency
        Dim refData As New LocalReferenceData
        refData.GetData(LocalReferenceData.TableEnum.Agency, Wic.Utilities.Mapping.AgencyMapping.GetMappings,
                        agencyList, Nothing, False)

        'Set filter in case there are more than one instance in the list.
        Dim filterList As Filters = New Filters
        filterList.Add(New Filter("AgencyId", OperatorType.Equal, agencyId))
        agencyList = agencyList.Search(filterList)
        If agencyList.Count > 0 Then
            foundAgency = agencyList.Item(0)
        Else
            foundAgency = Nothing
        End If

        Return foundAgency

    End Function

    Private Sub InitDemo3()
        Try
            'Load reference data
            LoadLanguage1()
            LoadLanguage2()
            LoadMaritalStatuses()
            LoadEducationLevels()
            LoadVoterRegistrationValues()
            LoadCorrespondencePreference()
            LoadAuthRepRelationship()
            LoadAltRep1Relationship()
            LoadAltRep2Relationship()
            LoadRegisterToVote()
            mInitDemo3 = True

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub


#End Region

#Region " Private Methods "

    ''' <summary>
    ''' The raw ZIP text has no mask literals. Only a complete 5- or 9-digit value triggers a
    ''' lookup, and only when neither mUpdatingZIP nor mUpdatingCounty is set. This keeps writes to
    ''' state, county and city from re-entering through their change handlers.
    ''' </summary>
    Public Sub OnZipCodeChange()

        Dim zipEntry As New CountyCityByZip
        Dim countyCityByZips As New CountyCityByZipItems
        Dim item As CountyCityByZip
        Dim zipCode As String
        Dim cityCountyList As String
        Dim lastCityCounty As String
        Dim index As Integer
        Dim pickerItems As New System.Collections.Generic.List(Of CountyCityByZip)
        Dim showPicker As Boolean
        Dim picker As Windows.Common.frmListPicker

        Try
            ''Only if zip code is complete validate:
            If (((Me.umeResidenceZip.GetText(MaskMode.Raw).Length) = 5 _
                Or (Me.umeResidenceZip.GetText(MaskMode.Raw).Length) = 9) _
                And Me.mUpdatingZIP = False And Me.mUpdatingCounty = False) Then

                ' Cleared in the Finally block on every exit path, including Exit Sub and
                ' exceptions.
                Me.mUpdatingZIP = True
                zipCode = Me.umeResidenceZip.GetText(MaskMode.Raw).Trim

                'Create filters object
                Dim filterList As Filters = New Filters

                'Add  ZipCode filter
                filterList.Add(New Filter("ZipCode", OperatorType.Equal, zipCode))

                'Retreive list from LRD
                Dim refData As New LocalReferenceData
                refData.GetData(LocalReferenceData.TableEnum.CountyCityByZips, Wic.Utilities.Mapping.CountyCityByZipMapping.GetMappings, countyCityByZips, filterList,
                                  False)

                ' ZIP+4 fallback: a raw "123456789" with no rows is retried as "12345". A 5-digit
                ' entry with no rows gets no retry.
                If countyCityByZips.Count = 0 And zipCode.Length > 5 Then
                    'Attempt 5 digit zip search
                    zipCode = zipCode.Substring(0, 5)
                    filterList = New Filters
                    filterList.Add(New Filter("ZipCode", OperatorType.Equal, zipCode))
                    'Retreive list from LRD
                    refData.GetData(LocalReferenceData.TableEnum.CountyCityByZips, Wic.Utilities.Mapping.CountyCityByZipMapping.GetMappings, countyCityByZips, filterList,
                                  False)
                End If

                'If valid zip or city county combo, set county, city or city list
                If countyCityByZips.Count >= 1 Then

                    zipEntry = countyCityByZips(0)

                    ' A single row fills the fields only if it has both a county code and a city.
                    ' State and county are written only when they differ from the current values,
                    ' while the city is always assigned. A single row missing either value changes
                    ' nothing.
                    If countyCityByZips.Count = 1 And zipEntry.CountyCode <> String.Empty And zipEntry.City <> String.Empty Then
                        If Me.umeResidenceState.Text <> zipEntry.StateCode Then
                            Me.umeResidenceState.Text = zipEntry.StateCode
                        End If
                        If Me.cboResidenceCounty.SelectedValue <> zipEntry.CountyCode Then
                            Me.cboResidenceCounty.SelectedValue = zipEntry.CountyCode
                        End If
                        Me.cboResidenceCity.SelectedValue = zipEntry.City
                    End If

                    'If multiple cities exist in the list, promt user to select the correct city.
                    If countyCityByZips.Count > 1 Then
                        showPicker = True
                        ' The list is sorted before it is built, and the picker's SelectedItem
                        ' indexes the distinct rows taken from this sorted collection.
                        countyCityByZips.Sort("CityNameCountyName", SortDirection.Ascending)
                        cityCountyList = ""
                        lastCityCounty = ""
                        index = 0
                        For Each item In countyCityByZips
                            If Me.cboResidenceCity.Text = item.CityName And Me.cboResidenceCounty.Text = item.CountyName Then
                                showPicker = False
                                Exit For
                            End If
                            ' Each label has the form "City in County county ST". A label is added
                            ' only if it is not already in the accumulated string, so pickerItems
                            ' and the pipe-joined list stay aligned by position. For example, rows
                            ' A/X, A/X, B/Y give two entries, index 2, and "|A in X county ST|B in
                            ' Y county ST".
                            lastCityCounty = item.CityName + " in " + item.CountyName + " county " + item.StateCode
                            If cityCountyList.IndexOf(lastCityCounty) = -1 Then
                                cityCountyList = cityCountyList + "|" + lastCityCounty
                                pickerItems.Add(item)
                                index = index + 1
                            End If
                        Next
                        ' Removes the leading "|" added before the first label.
                        If cityCountyList.Length > 1 Then
                            cityCountyList = cityCountyList.Substring(1)
                        End If
                        If showPicker Then
                            ' Shows a 9-digit entry as "12345-6789". After the 5-digit fallback
                            ' only five digits remain, so the ZIP is shown unchanged.
                            If zipCode.Length > 5 Then
                                zipCode = zipCode.Substring(0, 5) + "-" + zipCode.Substring(5, 4)
                            End If
                            Dim msg As String = "ZIP code '" & zipCode & "' includes multiple cities." & vbCrLf & _
                                                "Please select a city from the list and click OK" + vbCrLf + _
                                                "or click Cancel and enter a different ZIP code."
                            picker = New Windows.Common.frmListPicker(msg, _
                                                cityCountyList, _
                                                "Cities", _
                                                "Demographics", _
                                                Me.ParentForm.Icon)

                            If picker.ShowDialog() = DialogResult.OK Then
                                ' SelectedItem must fall within the distinct entries counted by
                                ' index. Otherwise focus returns to the ZIP box and no field
                                ' changes.
                                If picker.SelectedItem >= 0 And picker.SelectedItem < index Then
                                    'Set the county and city combo values, and the state mask
                                    Me.umeResidenceState.Text = pickerItems(picker.SelectedItem).StateCode
                                    ' County and city are set by display name through Text here,
                                    ' while the single-match path sets them by SelectedValue
                                    ' codes.
                                    Me.cboResidenceCounty.Text = pickerItems(picker.SelectedItem).CountyName
                                    Me.cboResidenceCity.Text = pickerItems(picker.SelectedItem).CityName
                                Else
                                    Me.umeResidenceZip.Focus()
                                End If
                            Else
                                'Enable city 
                                EnableCity(True, True)
                                EnableZIP(True, True)
                                Me.umeResidenceZip.Focus()
                            End If
                            ' Disposed after both OK and Cancel outcomes.
                            picker.Dispose()
                        End If
                    End If

                    ' Leaves after any matches; when no rows were found at all, control skips the
                    ' block above and no field changes.
                    Exit Sub
                End If
            Else
                'check for incomplete zip and display error
                If Me.umeResidenceZip.GetText(MaskMode.Raw).Length > 5 And Me.umeResidenceZip.GetText(MaskMode.Raw).Length < 9 Then
                    MsgBox("The entry for ZIP code is invalid." + vbCrLf + "Please enter a complete ZIP code.",
                        MsgBoxStyle.Exclamation, "Invalid ZIP code")
                    Me.umeResidenceZip.Focus()
                End If
                Exit Sub
            End If
        Catch ex As Exception
            ' Unlike the initializers, errors here go back to the caller instead of to the parent
            ' form's handler.
            Throw ex
        Finally
            Me.mUpdatingZIP = False
            zipEntry = Nothing
        End Try

    End Sub

#End Region

End Class
