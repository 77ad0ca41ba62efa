' Fills the demographics control's additional-information section from the participant held in the
' shared field mParticipant. The Load methods fill dictionary-backed combo boxes for languages,
' marital status, education, correspondence preference, representative relationships and voter
' registration, and medical clinics and providers; each passes the household's current code into
' the combo's Load call. The Set methods then copy stored household, member and other-info values
' into those combos, check boxes and text boxes, and clear the selection where the stored value is
' blank. LoadDemographicsAdditionalInfo2 runs most of the list loads in a fixed order. Errors are
' passed to the parent form's HandleException instead of being rethrown.
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Security
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.LocalCache.Dictionary
Imports WIC.Windows.Common
Imports WIC.Windows.Common.HaloSafe
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms.DateTimePicker
Imports System.Data.SqlClient
Imports WIC.Utilities.Utility
Imports System.Web.Services
Imports System.Web

Partial Public Class ctlDemographics
    Inherits ctlParticipantControlBase


#Region "Menu"
#Region "Load Menu Methods"
#End Region
#End Region

#Region "Set Methods"
#Region "Set Menu"
#End Region

#Region "Set value Methods"
#End Region
#End Region

#Region "Load Methods"

    ''' <summary>
    ''' Copies the six LocalValueId fields of MemberOtherInfo into the six local-use answer combos,
    ''' in order from One through Six. When there is no participant or no MemberOtherInfo, every
    ''' combo is given 0 rather than being left with whatever it showed before.
    ''' </summary>
    Private Sub SetLocalUse()
        Try
            If mParticipant IsNot Nothing AndAlso mParticipant.MemberOtherInfo IsNot Nothing Then
                SetComboBoxValue(Me.cboLocalUseAnswer1, mParticipant.MemberOtherInfo.LocalValueIdOne)
                SetComboBoxValue(Me.cboLocalUseAnswer2, mParticipant.MemberOtherInfo.LocalValueIdTwo)
                SetComboBoxValue(Me.cboLocalUseAnswer3, mParticipant.MemberOtherInfo.LocalValueIdThree)
                SetComboBoxValue(Me.cboLocalUseAnswer4, mParticipant.MemberOtherInfo.LocalValueIdFour)
                SetComboBoxValue(Me.cboLocalUseAnswer5, mParticipant.MemberOtherInfo.LocalValueIdFive)
                SetComboBoxValue(Me.cboLocalUseAnswer6, mParticipant.MemberOtherInfo.LocalValueIdSix)
            Else
                ' Fallback for a missing participant or other-info record, so no earlier
                ' participant's answers stay on screen.
                SetComboBoxValue(Me.cboLocalUseAnswer1, 0)
                SetComboBoxValue(Me.cboLocalUseAnswer2, 0)
                SetComboBoxValue(Me.cboLocalUseAnswer3, 0)
                SetComboBoxValue(Me.cboLocalUseAnswer4, 0)
                SetComboBoxValue(Me.cboLocalUseAnswer5, 0)
                SetComboBoxValue(Me.cboLocalUseAnswer6, 0)
            End If

        Catch ex As Exception
            ' The control must be hosted on a DRALENIA.BPDS.Windows.Forms.Form. Otherwise this
            ' cast throws from inside the handler.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub
#End Region

#Region "Added Set Methods"
    ''' <summary>
    ''' Builds a fresh name-to-control table from the direct children of the two question group
    ''' boxes. Each call replaces any earlier table. Controls nested deeper inside those groups are
    ''' not included. Hashtable.Add throws on a duplicate key, so two controls with the same Name in
    ''' these groups would stop the build.
    ''' </summary>
    Private Sub AddControlsToHash()
        mControlsHash = New System.Collections.Hashtable()
        For Each ctl As Control In Me.grpStateUseQuestions.Controls
            mControlsHash.Add(ctl.Name, ctl)
        Next
        For Each ctl As Control In Me.grpLocalQuestions.Controls
            mControlsHash.Add(ctl.Name, ctl)

        Next
    End Sub
    ''' <summary>
    ''' Looks up a control registered by AddControlsToHash and returns Nothing when the name is
    ''' absent or the table is empty. AddControlsToHash must run first, because Count is read on
    ''' mControlsHash without a null check. Keys are compared case-sensitively, so the name must
    ''' match exactly.
    ''' </summary>
    Private Function GetControlByName(ByVal sControlName As String) As System.Windows.Forms.Control
        Dim mCtrl As Control = Nothing

        If mControlsHash.Count > 0 Then
            If mControlsHash.ContainsKey(sControlName) Then
                mCtrl = DirectCast(mControlsHash(sControlName), Control)
            End If
        End If

        Return mCtrl
    End Function

    ''' <summary>
    ''' Loads the combo lists in this fixed order. Each called method normally catches and reports
    ''' its own errors, so one failing list does not stop the rest. LoadVoterRegistrationValues and
    ''' LoadRegisterToVote both bind ucboRegisterToVote, and LoadRegisterToVote runs second.
    ''' </summary>
    Private Sub LoadDemographicsAdditionalInfo2()
        Try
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
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The guard checks Member but the value is read from Household. A Nothing Household or
    ''' AuthRepRegisterToVote throws and goes to the handler. The value is trimmed first, so " Y "
    ''' becomes "Y", and a whitespace-only value clears the selection.
    ''' </summary>
    Private Sub SetRegisterToVote()
        Try
            If mParticipant.Member IsNot Nothing Then
                If mParticipant.Household.AuthRepRegisterToVote.Trim.Length > 0 Then
                    Me.ucboRegisterToVote.Value = mParticipant.Household.AuthRepRegisterToVote.Trim
                Else
                    Me.ucboRegisterToVote.SelectedRow = Nothing
                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' When there is no household, Nothing is passed as the value argument to Load, so the list is
    ''' still filled. Nothing is loaded at all when mParticipant is Nothing.
    ''' </summary>
    Private Sub LoadCorrespondencePreference()
        Dim sLangPref As Object = Nothing
        If mParticipant IsNot Nothing Then
            Try
                If mParticipant.Household IsNot Nothing Then
                    sLangPref = mParticipant.Household.LanguagePreferenceCode
                End If
                ' The correspondence list takes the household's LanguagePreferenceCode as its
                ' value argument.
                Me.ucboCorrespondencePreference.Load(DictionaryCategoryEnum.Correspondence_Preference, True, False, sLangPref)

            Catch ex As System.Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Finally
                If sLangPref IsNot Nothing Then
                    sLangPref = Nothing
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unlike most setters here, a blank code leaves the current selection untouched instead of
    ''' clearing it. The code is assigned without trimming.
    ''' </summary>
    Private Sub SetCorrespondencePreference()
        Dim site As ServiceSites
        Try
            If mParticipant.Household IsNot Nothing Then
                If mParticipant.Household.LanguagePreferenceCode.Trim.Length > 0 Then
                    Me.ucboCorrespondencePreference.Value = mParticipant.Household.LanguagePreferenceCode
                End If

            End If
        Catch ex As System.Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            site = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the correspondence load, using the Language category and the household's
    ''' first language code.
    ''' </summary>
    Private Sub LoadLanguage1()
        Dim sLanguage1 As Object = Nothing

        If mParticipant IsNot Nothing Then
            Try
                If mParticipant.Household IsNot Nothing Then
                    sLanguage1 = mParticipant.Household.Language1Code
                End If

                Me.ucboLanguage1.Load(DictionaryCategoryEnum.Language, True, False, sLanguage1)
            Catch ex As Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Finally
                If Not sLanguage1 = Nothing Then
                    sLanguage1 = Nothing
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A non-blank household Language1Code is copied along with its read and spoken flags.
    ''' Otherwise, including when Household is Nothing, the code falls back to the default language
    ''' of the member's service site, provided AgencyId is set.
    ''' </summary>
    Private Sub SetLanguage1()
        Dim site As ServiceSites
        Try
            If mParticipant.Household IsNot Nothing AndAlso mParticipant.Household.Language1Code.Trim.Length > 0 Then
                Me.ucboLanguage1.Value = mParticipant.Household.Language1Code
                Me.chkLanguage1Read.Checked = mParticipant.Household.Language1Read
                Me.chkLanguage1Spoken.Checked = mParticipant.Household.Language1Spoken

            Else
                If mParticipant.Member.AgencyId IsNot Nothing Then

                    Dim localRef As New LocalReferenceData
                    Dim siteFilters As Filters

                    site = New ServiceSites
                    ' Reads the whole SERVICE_SITE reference table into site through its column
                    ' mappings before filtering it in memory.
                    localRef.GetData(LocalReferenceData.TableEnum.SERVICE_SITE,
                                           ServiceSiteMapping.GetMappings,
                                           site, Nothing, False)

                    siteFilters = New Filters()
                    ' Both filters are joined with And, so only a site matching agency and clinic
                    ' together qualifies. For example, AgencyId 12 with ClinicId 3 matches only
                    ' site 3 of agency 12.
                    siteFilters.Add(New Filter("AgencyId", OperatorType.Equal, mParticipant.Member.AgencyId), ComparerType.And)
                    siteFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, mParticipant.Member.ClinicId), ComparerType.And)

                    site = DirectCast(site.Search(siteFilters), ServiceSites)
                    localRef = Nothing
                    siteFilters = Nothing

                    ' Only the first matching site is used, and only when its default language is
                    ' non-blank after trimming.
                    If site.Count > 0 Then
                        If site(0).DefaultLanguageCode.Trim.Length > 0 Then
                            Me.ucboLanguage1.Value = site(0).DefaultLanguageCode.Trim
                        End If
                    End If
                    ' Both boxes are checked even when no site or default language was found, so a
                    ' defaulted first language counts as read and spoken.
                    chkLanguage1Read.Checked = True
                    chkLanguage1Spoken.Checked = True
                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            site = Nothing
        End Try
    End Sub

    Private Sub LoadLanguage2()
        Dim sLanguage2 As Object = Nothing

        If mParticipant IsNot Nothing Then
            Try
                If mParticipant.Household IsNot Nothing Then
                    sLanguage2 = mParticipant.Household.Language2Code
                End If

                Me.ucboLanguage2.Load(DictionaryCategoryEnum.Language, True, False, sLanguage2)
            Catch ex As System.Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Finally
                If sLanguage2 IsNot Nothing Then
                    sLanguage2 = Nothing
                End If
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Starts each call with both check boxes disabled and unchecked, so a participant without a
    ''' second language does not keep the previous participant's state.
    ''' </summary>
    Private Sub SetLanguage2()
        Me.chkLanguage2Read.Enabled = False
        Me.chkLanguage2Spoken.Enabled = False
        Me.chkLanguage2Read.Checked = False
        Me.chkLanguage2Spoken.Checked = False
        If mParticipant.Household IsNot Nothing Then
            If mParticipant.Household.Language2Code.Trim.Length > 0 Then
                Me.ucboLanguage2.Value = mParticipant.Household.Language2Code.Trim

                ' In Retail and WicOnLine modes the boxes still show the stored flags but stay
                ' disabled; in any other mode they can be edited.
                If Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Retail) And
                    Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.WicOnLine) Then

                    Me.chkLanguage2Read.Enabled = True
                    Me.chkLanguage2Spoken.Enabled = True
                End If

                Me.chkLanguage2Read.Checked = mParticipant.Household.Language2Read
                Me.chkLanguage2Spoken.Checked = mParticipant.Household.Language2Spoken
            Else
                ' A blank second-language code clears the combo. When Household is Nothing the
                ' combo is left as it was, while the boxes stay reset.
                Me.ucboLanguage2.SelectedRow = Nothing
            End If
        End If

    End Sub

    ''' <summary>
    ''' Public, unlike the other loads. The guard checks Member while the value comes from
    ''' Household, so a Nothing Household throws into the handler.
    ''' </summary>
    Public Sub LoadMaritalStatuses()
        Dim sMaritalStatus As Object = Nothing
        If mParticipant IsNot Nothing Then
            Try
                If mParticipant.Member IsNot Nothing Then
                    sMaritalStatus = mParticipant.Household.AuthRepMaritalStatus
                End If
                Me.ucboMaritalStatus.Load(DictionaryCategoryEnum.MaritalStatus, False, False, sMaritalStatus)
            Catch ex As System.Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Finally
                If Not sMaritalStatus = Nothing Then
                    sMaritalStatus = Nothing

                End If
            End Try
        End If

    End Sub

    ''' <summary>
    ''' A non-blank marital status is assigned untrimmed, and a blank one clears the selection. A
    ''' Nothing Household or value throws into the handler.
    ''' </summary>
    Private Sub SetMaritalStatus()
        Try
            If mParticipant.Member IsNot Nothing Then
                If mParticipant.Household.AuthRepMaritalStatus.Trim.Length > 0 Then
                    Me.ucboMaritalStatus.Value = mParticipant.Household.AuthRepMaritalStatus
                Else
                    Me.ucboMaritalStatus.SelectedRow = Nothing
                End If

            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Same guard-and-load pattern as the other loads, reading the authorised representative's
    ''' education level. The flag arguments differ from the marital status load.
    ''' </summary>
    Private Sub LoadEducationLevels()
        Dim sEducationLevel As Object = Nothing
        If mParticipant IsNot Nothing Then
            Try
                If mParticipant.Member IsNot Nothing Then
                    sEducationLevel = mParticipant.Household.AuthRepEducationLevel
                End If
                Me.ucboEducationLevel.Load(DictionaryCategoryEnum.Education_Level, False, True, sEducationLevel)

            Catch ex As System.Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Finally
                If sEducationLevel IsNot Nothing Then
                    sEducationLevel = Nothing

                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' HideInactiveRows is called after Load so that it acts on the rows Load has just filled.
    ''' </summary>
    Private Sub LoadAuthRepRelationship()
        Dim sRelationShip As Object = Nothing
        If mParticipant IsNot Nothing Then
            Try
                If mParticipant.Member IsNot Nothing Then
                    sRelationShip = mParticipant.Household.AuthRepRelationship
                End If
                Me.ucboRelationshipRepresentative.Load(DictionaryCategoryEnum.Participant_Member_Relationship, False, True, sRelationShip)
                Me.ucboRelationshipRepresentative.HideInactiveRows()
            Catch ex As System.Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Finally
                If sRelationShip IsNot Nothing Then
                    sRelationShip = Nothing

                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Checks both Household and the relationship for Nothing before trimming, so these values
    ''' cannot throw here. A blank value clears the selection, and a trimmed value such as " 02 " is
    ''' assigned as "02".
    ''' </summary>
    Private Sub SetAuthRepRelationship()
        Try
            If mParticipant.Household IsNot Nothing AndAlso mParticipant.Household.AuthRepRelationship IsNot Nothing Then
                If mParticipant.Household.AuthRepRelationship.Trim.Length > 0 Then

                    Me.ucboRelationshipRepresentative.Value = mParticipant.Household.AuthRepRelationship.Trim

                Else
                    Me.ucboRelationshipRepresentative.SelectedRow = Nothing
                End If

            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Same as the authorised representative load, but for the first alternate representative's
    ''' relationship.
    ''' </summary>
    Private Sub LoadAltRep1Relationship()
        Dim sRelationShip As Object = Nothing
        If mParticipant IsNot Nothing Then
            Try
                If mParticipant.Member IsNot Nothing Then
                    sRelationShip = mParticipant.Household.AltRep1Relationship
                End If
                Me.ucboRelationshipAltRepresentative1.Load(DictionaryCategoryEnum.Participant_Member_Relationship, False, True, sRelationShip)
                Me.ucboRelationshipAltRepresentative1.HideInactiveRows()
            Catch ex As System.Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Finally
                If sRelationShip IsNot Nothing Then
                    sRelationShip = Nothing

                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same null checks and blank-clears rule as SetAuthRepRelationship, applied to the first
    ''' alternate representative.
    ''' </summary>
    Private Sub SetAltRep1Relationship()
        Try
            If mParticipant.Household IsNot Nothing AndAlso mParticipant.Household.AltRep1Relationship IsNot Nothing Then
                If mParticipant.Household.AltRep1Relationship.Trim.Length > 0 Then

                    Me.ucboRelationshipAltRepresentative1.Value = mParticipant.Household.AltRep1Relationship.Trim

                Else
                    Me.ucboRelationshipAltRepresentative1.SelectedRow = Nothing
                End If

            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Same as the other relationship loads, but for the second alternate representative.
    ''' </summary>
    Private Sub LoadAltRep2Relationship()
        Dim sRelationShip As Object = Nothing
        If mParticipant IsNot Nothing Then
            Try
                If mParticipant.Member IsNot Nothing Then
                    sRelationShip = mParticipant.Household.AltRep2Relationship
                End If
                Me.ucboRelationshipAltRepresentative2.Load(DictionaryCategoryEnum.Participant_Member_Relationship, False, True, sRelationShip)
                Me.ucboRelationshipAltRepresentative2.HideInactiveRows()
            Catch ex As System.Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Finally
                If sRelationShip IsNot Nothing Then
                    sRelationShip = Nothing

                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads the Y_N_U category with the representative's register-to-vote value, then hides
    ''' inactive rows from the freshly loaded list.
    ''' </summary>
    Private Sub LoadRegisterToVote()
        Dim sRegisterToVote As Object = Nothing
        If mParticipant IsNot Nothing Then
            Try
                If mParticipant.Member IsNot Nothing Then
                    sRegisterToVote = mParticipant.Household.AuthRepRegisterToVote
                End If
                Me.ucboRegisterToVote.Load(DictionaryCategoryEnum.Y_N_U, True, True, sRegisterToVote)
                Me.ucboRegisterToVote.HideInactiveRows()


            Catch ex As System.Exception
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Finally
                If sRegisterToVote IsNot Nothing Then
                    sRegisterToVote = Nothing

                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same null checks and blank-clears rule as the other relationship setters, for the second
    ''' alternate representative.
    ''' </summary>
    Private Sub SetAltRep2Relationship()

        Try
            If mParticipant.Household IsNot Nothing AndAlso mParticipant.Household.AltRep2Relationship IsNot Nothing Then
                If mParticipant.Household.AltRep2Relationship.Trim.Length > 0 Then
                    Me.ucboRelationshipAltRepresentative2.Value = mParticipant.Household.AltRep2Relationship.Trim
                Else
                    Me.ucboRelationshipAltRepresentative2.SelectedRow = Nothing
                End If

            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' A non-blank education level is trimmed before assignment, and a blank one clears the
    ''' selection. Household is read under a Member-only guard.
    ''' </summary>
    Private Sub SetEducationLevels()

        Try
            If mParticipant.Member IsNot Nothing Then
                If mParticipant.Household.AuthRepEducationLevel.Trim.Length > 0 Then
                    Me.ucboEducationLevel.Value = mParticipant.Household.AuthRepEducationLevel.Trim
                Else
                    Me.ucboEducationLevel.SelectedRow = Nothing
                End If

            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the register-to-vote list by hand: fetch Y_N_U items, sort them by SortValue, add a
    ''' blank entry, then bind.
    ''' </summary>
    Private Sub LoadVoterRegistrationValues()
        Dim registerToVoteValues As DictionaryListItems

        Try
            registerToVoteValues = GetList(DictionaryCategoryEnum.Y_N_U, True, False)
            ' The sort runs before the blank is inserted, so the blank always stays first whatever
            ' its sort value would be.
            registerToVoteValues.Sort("SortValue", SortDirection.Ascending)

            ' An empty ExternalID and Description give the user a selectable "no answer" entry at
            ' index 0.
            Dim blankRow As New DictionaryListItem
            blankRow.ExternalID = ""
            blankRow.Description = ""
            registerToVoteValues.Insert(0, blankRow)

            With ucboRegisterToVote
                ' A new BindingContext gives this combo its own currency manager, so its selected
                ' position is not shared with other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = registerToVoteValues
                .ValueMember = ExtIDCol
                .DisplayMember = DescCol
            End With

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            registerToVoteValues = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Fetches the clinics for the member's agency and keeps them in mMedicalClinics. It copies
    ''' them, sorted by name, into a two-column DataTable that the combo binds to. This method is
    ''' not among the loads run by LoadDemographicsAdditionalInfo2. It needs mParticipant.Member to
    ''' be set, or the exception goes to the handler.
    ''' </summary>
    Private Sub LoadMedicalClinics()
        Dim clinics As DictionaryListItems
        Dim mappings As New Hashtable
        Dim clinicValues As New DataTable

        Try

            mMedicalClinics = ServiceAgents.Instance.ParticipantServicesAgent.GetMedicalClinics(mParticipant.Member.AgencyId, True)
            mMedicalClinics.Sort("MedicalClinicName", SortDirection.Ascending)

            ' The Int32 ID column accepts DBNull, which the leading blank row relies on.
            clinicValues.Columns.Add("MedicalClinicID", GetType(Int32))
            clinicValues.Columns.Add("MedicalClinicName", GetType(String))

            ' Added before the clinic rows, so the first entry is a blank whose value is DBNull,
            ' meaning no clinic.
            clinicValues.Rows.Add(DBNull.Value, DBNull.Value)

            For Each clinic As MedicalClinic In mMedicalClinics
                clinicValues.Rows.Add(clinic.MedicalClinicId, clinic.MedicalClinicName)
            Next

            With Me.ucboMedicalClinic
                .BindingContext = New BindingContext
                .DataSource = clinicValues
                .ValueMember = "MedicalclinicID"
                .DisplayMember = "MedicalClinicname"
                ' Setting SelectedIndex to -1 after binding leaves nothing selected, even though
                ' the blank row exists.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            clinics = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors LoadMedicalClinics for providers. It keeps the sorted list in mMedicalProviders,
    ''' adds a DBNull blank row first, and binds with no initial selection.
    ''' </summary>
    Private Sub LoadMedicalProviders()
        Dim providers As DictionaryListItems
        Dim mappings As New Hashtable
        Dim providerValues As New DataTable

        Try
            mMedicalProviders = ServiceAgents.Instance.ParticipantServicesAgent.GetMedicalProviders(mParticipant.Member.AgencyId, True)
            mMedicalProviders.Sort("MedicalProviderName", SortDirection.Ascending)

            providerValues.Columns.Add("MedicalProviderID", GetType(Int32))
            providerValues.Columns.Add("MedicalProviderName", GetType(String))

            providerValues.Rows.Add(DBNull.Value, DBNull.Value)

            For Each provider As MedicalProvider In mMedicalProviders
                providerValues.Rows.Add(provider.MedicalProviderId, provider.MedicalProviderName)
            Next

            With Me.ucboMedicalProvider
                .BindingContext = New BindingContext
                .DataSource = providerValues
                .ValueMember = "MedicalProviderID"
                .DisplayMember = "MedicalProviderName"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            providers = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Copies nine household name fields into the representative text boxes. The authorised
    ''' representative fills the AuthRep boxes, alternate representative 1 fills the AltAuthRep
    ''' boxes, and alternate representative 2 fills the Proxy boxes. Without a Member, all nine
    ''' boxes are emptied. The guard checks Member while the values come from Household, so a
    ''' Nothing Household throws into the handler.
    ''' </summary>
    Private Sub SetRepresentativeInformation()

        Try
            If mParticipant.Member IsNot Nothing Then
                Me.txtAuthRepFirst.Text = mParticipant.Household.AuthRepFirstName
                Me.txtAuthRepLast.Text = mParticipant.Household.AuthRepLastName
                Me.txtAuthRepMI.Text = mParticipant.Household.AuthRepMiddleInitial
                Me.txtAltAuthRepFirst.Text = mParticipant.Household.AltRep1FirstName
                Me.txtAltAuthRepLast.Text = mParticipant.Household.AltRep1LastName
                Me.txtAltAuthRepMI.Text = mParticipant.Household.AltRep1MiddleInitial
                Me.txtProxyFirst.Text = mParticipant.Household.AltRep2FirstName
                Me.txtProxyLast.Text = mParticipant.Household.AltRep2LastName
                Me.txtProxyMI.Text = mParticipant.Household.AltRep2MiddleInitial
            Else
                Me.txtAuthRepFirst.Text = ""
                Me.txtAuthRepLast.Text = ""
                Me.txtAuthRepMI.Text = ""
                Me.txtAltAuthRepFirst.Text = ""
                Me.txtAltAuthRepLast.Text = ""
                Me.txtAltAuthRepMI.Text = ""
                Me.txtProxyFirst.Text = ""
                Me.txtProxyLast.Text = ""
                Me.txtProxyMI.Text = ""
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

#End Region

End Class
