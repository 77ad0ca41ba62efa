' Holds the bloodwork and anemia checks, reference-data loading and event handlers of the
' mid-certification assessment guided-script form. All of it works on the shared Participant
' object: its certifications, bloodwork items and risk factors. The Load handler sets the title,
' help, links and layout, then loads education topics and risk factor references. It then
' snapshots the participant into mOriginalParticipant and stamps the assessment start date through
' the participant service. Link clicks and menu items open the related screens, and most of them
' call RefreshIcons afterwards. Two bloodwork checks sort Participant.BloodworkItems in place,
' which leaves that shared collection ordered newest result first for every later reader.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Participant
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.[Shared].Security
Imports WIC.Windows.Common
Imports WIC.Windows.Participant

Partial Public Class frmMidCertificationAssessmentGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Methods "
    ''' <summary>
    ''' Returns the WIC status code of the certification whose CertificationId matches the member's
    ''' current CertificationId. If the collection is null or nothing matches, it returns an empty
    ''' string. Despite the name, no date ordering is applied: it takes the first row the Search
    ''' returns.
    ''' </summary>
    Private Function MostRecentWicStatus() As String
        If Not Participant.Certifications Is Nothing Then
            Dim Filters As New Filters
            Filters.Add(New Filter("CertificationId", OperatorType.Equal, Participant.Member.CertificationId), ComparerType.And)

            If Participant.Certifications.Contains(Filters) Then
                Dim Cert As New Participant.Certifications
                ' Search returns a filtered collection that is cast back to the Certifications
                ' type. The New instance made on the line above is replaced by this result.
                Cert = CType(Participant.Certifications.Search(Filters), Participant.Certifications)
                Filters = Nothing
                If Cert.Count > 0 Then
                    Dim WicStatus As String = Cert(0).WicStatusCode
                    Cert = Nothing
                    Return WicStatus
                End If
            End If
        End If
        Return String.Empty
    End Function
    ''' <summary>
    ''' Finds the start date of the member's current certification, then reports whether any
    ''' bloodwork item was recorded against that start date. Bloodwork is tied to a certification
    ''' only by CertStartDate, not by id.
    ''' </summary>
    Private Function BloodworkFoundForCertification() As Boolean
        Dim mCerthStartDate As Date
        If Not Participant.Certifications Is Nothing Then
            For Each Cert As Participant.Certification In Participant.Certifications
                ' If several certifications share the id, the last one in collection order
                ' supplies the date. If none matches, the date stays at the Date default, so only
                ' bloodwork whose CertStartDate is also the default would match.
                If Cert.CertificationId = Participant.Member.CertificationId Then
                    mCerthStartDate = Cert.StartDate
                End If
            Next

            For Each Bloodwork As Participant.Bloodwork In Participant.BloodworkItems
                If Bloodwork.CertStartDate = mCerthStartDate Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns True only when the current certification started less than 12 months ago, no
    ''' certification in the collection starts after it, and some bloodwork carries its start date.
    ''' </summary>
    Private Function BloodworkFoundForPriorCertification() As Boolean
        'Check to see if a bloodwork record exists for the prior certification
        'Sets a max CertStartDate that is 12 months from today.
        'This ensured that anemia results went to second certifications and
        'returns false when there is no second certification.  (Anemia result 
        'code 2 is set to include cases where a result is not found.)
        'The screen flow call for a bloodwork record for a second certification
        'however the display of anemia result and BA-2 code are not dependent on
        'the bloodwork record but rather HGB and HCT values. 

        Dim PriorCertFound As Boolean
        Dim MaxCertStartDate As Date
        If Not Participant.Certifications Is Nothing Then
            For Each Cert As Participant.Certification In Participant.Certifications
                ' Certifications 12 or more months old are skipped here. If the current one is
                ' among them, MaxCertStartDate keeps the Date default, the earliest possible date.
                If WIC.Common.Utilities.MonthDiff(Cert.StartDate, Date.Today) < 12 Then
                    'make sure a second cert is less than a year old
                    If Cert.CertificationId = Participant.Member.CertificationId Then
                        MaxCertStartDate = Cert.StartDate
                    End If
                End If
            Next

            ' With MaxCertStartDate at the default, any certification with a real start date is
            ' later, so the flag is set and the function returns False. Example: the current cert
            ' started 14 months ago and the flag becomes True.
            For Each Cert As Participant.Certification In Participant.Certifications
                'check if we have a cert after the one above and set the flag
                If Cert.StartDate > MaxCertStartDate Then
                    PriorCertFound = True
                End If
            Next

            For Each Bloodwork As Participant.Bloodwork In Participant.BloodworkItems
                ' And evaluates both sides. Once a later certification has set the flag, no
                ' bloodwork match can return True.
                If Bloodwork.CertStartDate = MaxCertStartDate And PriorCertFound = False Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Compares only the single most recent bloodwork result against the anemia cutoff for the
    ''' participant's status, age category and municipality. It returns True when either value is
    ''' below its threshold.
    ''' </summary>
    Private Function HasAnemiaRegardlessOfCertification() As Boolean
        'THIS IS BASED ON HGB AND HCT AND NOT ON ANEMIA RISK FACTOR
        'Finds when the last TWO bloodworks are less than cutoff
        'Used for screen 8 case 2
        Dim AgeCategoryObject As AgeCategory
        ' The age category comes from the member's WIC status code. LoadRiskFactorReferences
        ' instead uses the certification's code, so the two can resolve to different categories.
        AgeCategoryObject = ParticipantUtils.GetAgeCategory(Participant.Member.WicStatusCode, Participant.Member.DateOfBirth)
        Dim RecentWicStatusCode As String = String.Empty
        If Not AgeCategoryObject Is Nothing Then
            RecentWicStatusCode = AgeCategoryObject.AgeCategoryId
        End If
        AgeCategoryObject = Nothing

        Dim AnemiaCutoffObject As New AnemiaCutoff
        Dim LastBloodWork As Bloodwork = Nothing
        ' Always passed as zero to GetAnemiaCutoff here.
        Dim ThirdWICValue As Integer = 0
        If Not Participant.BloodworkItems Is Nothing Then
            If Participant.BloodworkItems.Count > 0 Then
                ' Sorting mutates the shared BloodworkItems collection, so other readers see
                ' newest-first order afterwards.
                Participant.BloodworkItems.Sort("ResultDate", SortDirection.Descending)
                LastBloodWork = Participant.BloodworkItems.Item(0)
            End If
        End If

        AnemiaCutoffObject = ParticipantUtils.GetAnemiaCutoff(Participant.Certification.WicStatusCode, RecentWicStatusCode, Participant.Household.LegalMunicipalityCode, ThirdWICValue)
        If Not AnemiaCutoffObject Is Nothing Then
            If Not LastBloodWork Is Nothing Then
                'perform the comparison
                If LastBloodWork.Hemoglobin < AnemiaCutoffObject.HemoglobinThresholdValue _
                Or LastBloodWork.Hematocrit < AnemiaCutoffObject.HematocritThresholdValue Then
                    Return True
                Else
                    Return False
                End If
            End If
        Else
            ' With a cutoff but no bloodwork, neither branch returns, and the function ends with
            ' the Boolean default of False.
            Return False
        End If

    End Function

    ''' <summary>
    ''' Decides anemia from the certification's recorded risk factors rather than lab values. Each
    ''' call goes to the participant service.
    ''' </summary>
    Private Function HasAnemia() As Boolean
        'THIS IS BASED ON AN ANEMIA RISK FACTOR
        'NOT ON HGB AND HCT
        If Me.Participant.Member.CertificationId <> 0 Then
            'Retreive all Risk factors associated with the current certification
            Dim CertificationRiskFactors As RiskFactors = ServiceAgents.Instance.ParticipantServicesAgent.GetCertificationRiskFactors(Me.Participant.Member.CertificationId)
            ' A zero CertificationId skips the service call entirely. An empty risk factor list
            ' returns False before any filter is built.
            If CertificationRiskFactors.Count > 0 Then
                'Check if an anemia risk factor is found
                Dim Filters As New Filters
                Filters.Add(New Filter(RiskFactorIdColumn, OperatorType.Equal, AnemiaRFCode), ComparerType.And)
                If CertificationRiskFactors.Contains(Filters) Then
                    Return True
                End If
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Age is measured in whole months against today. Example: 23 months gives False and 24 months
    ''' gives True.
    ''' </summary>
    Private Function TwoYearsOrOlder() As Boolean
        'Determine if participant is two or older
        If Me.Participant.Member.DateOfBirth <> Nothing AndAlso WIC.Common.Utilities.GetAgeInMonths(Me.Participant.Member.DateOfBirth, Date.Today) >= 24 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Looks only at the previous calendar year, not a rolling 12 months. Results dated in the
    ''' current year never count, and neither do older years.
    ''' </summary>
    Private Function HasBloodworkContactsForLastYear() As Boolean
        'Check if participant has bloodwork tests for the previous year or last year
        If Not Participant.BloodworkItems Is Nothing Then
            For Each BloodworkMember As Bloodwork In Participant.BloodworkItems
                Dim mResultDate As Date = BloodworkMember.ResultDate
                If mResultDate.Year = Date.Today.Year - 1 Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' True only when at least two bloodwork results fall on or after one year before the current
    ''' certification's start date. A single recent result is not enough.
    ''' </summary>
    Private Function HasBloodworkRecords() As Boolean
        If Not Participant.BloodworkItems Is Nothing Then
            Dim numBloodwork As Integer = 0

            ' Example: with a certification starting on day D, results at D minus 400 days and D
            ' minus 30 days give a count of 1, so the function returns False.
            Dim minDate As Date = Participant.Certification.StartDate.AddYears(-1)

            If Participant.BloodworkItems.Count > 0 Then
                For Each BloodworkMember As Bloodwork In Participant.BloodworkItems
                    If BloodworkMember.ResultDate >= minDate Then
                        numBloodwork += 1
                    End If
                Next
            End If

            If numBloodwork > 1 Then
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns True when the newest result is 90 or more days before today. When there are no items
    ''' it returns False.
    ''' </summary>
    Private Function IsBloodwork90DaysOrMoreOlder() As Boolean
        'Check if the most recent bloodwork test performed on the participant 
        'was performed 90 days or more ago from the current day.  If not found
        'assume that the test is greater than 90 days.
        If Not Participant.BloodworkItems Is Nothing AndAlso Participant.BloodworkItems.Count > 0 Then
            ' In-place sort of the shared collection so that Item(0) is the latest result.
            Participant.BloodworkItems.Sort("ResultDate", SortDirection.Descending)
            Dim Bloodwork As Bloodwork = Participant.BloodworkItems.Item(0)
            If Not Bloodwork Is Nothing Then
                ' DateDiff by day counts date boundaries, so a result 89 days back returns False
                ' and one 90 days back returns True.
                If DateDiff(DateInterval.Day, Bloodwork.ResultDate, Date.Today) >= 90 Then
                    Return True
                End If
            End If
        End If
        Return False
    End Function

    Private Sub LoadEducationTopics()
        ' Each call replaces mEducationTopics with a new collection filled from the local
        ' reference cache, with no filter applied.
        mEducationTopics = New Participant.EducationTopics()
        Dim LocalData As New LocalCache.LocalReferenceData
        LocalData.GetData(LocalCache.LocalReferenceData.TableEnum.EducationTopics, WIC.Participant.Mapping.EducationTopicMapping.GetMappings(), mEducationTopics, Nothing, False)
    End Sub

    ''' <summary>
    ''' Fills mRiskFactorReferences from the local cache with the rows matching both the
    ''' certification's WIC status and its age category. An empty category string is used when no
    ''' age category is found.
    ''' </summary>
    Private Sub LoadRiskFactorReferences()
        Dim AgeCategoryObject As AgeCategory
        AgeCategoryObject = ParticipantUtils.GetAgeCategory(Participant.Certification.WicStatusCode, Participant.Member.DateOfBirth)
        Dim RecentWicStatusCode As String
        If Not AgeCategoryObject Is Nothing Then
            RecentWicStatusCode = AgeCategoryObject.AgeCategoryId
        Else
            RecentWicStatusCode = String.Empty
        End If

        Dim Filters As New Filters
        Dim SortFilters As New Filters
        ' Both filters are joined with And, so a row must match the status and the category to be
        ' loaded.
        Filters.Add(New Filter("WicStatus", OperatorType.Equal, Participant.Certification.WicStatusCode), ComparerType.And)
        Filters.Add(New Filter("AgeCategoryId", OperatorType.Equal, RecentWicStatusCode), ComparerType.And)
        Dim LocalData As New LocalCache.LocalReferenceData
        LocalData.GetData(LocalCache.LocalReferenceData.TableEnum.RiskFactor, WIC.Participant.Mapping.RiskFactorReferenceMapping.GetMappings(), mRiskFactorReferences, Filters, False)
    End Sub

    Private Sub InvokeWaitingListDialog()
        Try
            ' Only staff holding the admin-level waiting list permission get the modal waiting
            ' list manager, which is disposed once it closes.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Admin, FeatureTypeEnum.ViewWaitingList) = True Then
                Dim frm As New frmWaitingListManager
                frm.ShowDialog()
                frm.Dispose()
            Else
                ' The text comes from resource 5001, with its #MSG# placeholder replaced by the
                ' permission message.
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", ViewWaitingListPermissionMessage), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            ' Exceptions are rethrown, so the caller must handle them.
            Throw ex
        End Try
    End Sub

    Private Sub CloseCertification()
        ' The flag is set before Close so it already holds False when the form's closing events
        ' run. The next method does the same.
        CloseParticipantFolder = False
        Me.Close()
    End Sub
    Private Sub CloseMidCertificationAssessment()
        CloseParticipantFolder = False
        Me.Close()
    End Sub
#End Region

#Region " Protected Methods "

    ''' <summary>
    ''' Link handlers open the matching screen. Only the SOAP note, risk factor, EBT household and
    ''' CPA follow-up links call RefreshIcons afterwards; the other links leave the icons unchanged.
    ''' </summary>
    Private Sub lnkDemographic_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDemographic.LinkClicked
        OpenDemographics()
    End Sub

    Private Sub lnkHealthInformation_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHealthInformation.LinkClicked
        OpenHealthInformation()
    End Sub

    Private Sub lnkCreateSoapNote_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCreateSoapNote.LinkClicked
        OpenSOAPNotes()
        RefreshIcons()
    End Sub

    Private Sub lnkHWB_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHWB.LinkClicked
        OpenHWB()
    End Sub

    Private Sub lnkImmunizations_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkImmunizations.LinkClicked
        OpenImmunization()
    End Sub

    Private Sub lnkVENA_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkVENA.LinkClicked
        OpenVENA()
    End Sub

    Private Sub lnkRiskFactors_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRiskFactors.LinkClicked
        OpenRiskFactors()
        RefreshIcons()
    End Sub

    Private Sub lnkReferrals_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkReferrals.LinkClicked
        OpenReferrals()
    End Sub

    Private Sub lnkNutritionEdu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkNutritionEdu.LinkClicked
        OpenNutritionEducation()
    End Sub

    Private Sub lnkFoodPrescription_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFoodPrescription.LinkClicked
        OpenFoodPrescription()
    End Sub

    Private Sub lnkEBTHouseholdDemo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEBTHouseholdDemo.LinkClicked
        OpenEBTHouseholdDemo()
        RefreshIcons()
    End Sub
    Private Sub lnkCPADeterminedFollowup_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCPADeterminedFollowup.LinkClicked
        ' Errors from the CPA follow-up screen or the icon refresh are shown through
        ' HandleException with the form caption instead of leaving the event handler.
        Try
            OpenCPAFollowup()
            RefreshIcons()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region " Event Procedures "

    ''' <summary>
    ''' The steps run in order inside one Try. An exception in any step skips all later steps,
    ''' including the snapshot and the start-date update, and reports the error through
    ''' HandleException.
    ''' </summary>
    Private Sub frmMidCertificationAssessmentGuidedScript_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetFormHeader()
            'Add the help provider initialization
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & Common.HelpIntegration.GetHelpPath()
            HelpProvider1.SetHelpKeyword(Me, "500100")
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

            mCurrentApplicationAreaCode = "19"

            LoadImages()
            SetToolTip()

            LoadEducationTopics()

            ' Immunizations are offered only for infant and child certifications, through both the
            ' link and the menu item.
            If Participant.Certification.WicStatusCode = WicStatusCode.Infant Or Participant.Certification.WicStatusCode = WicStatusCode.Child Then
                Me.lnkImmunizations.Enabled = True
                Me.miImmunizations.Enabled = True
            Else
                Me.lnkImmunizations.Enabled = False
                Me.miImmunizations.Enabled = False

            End If

            If Not mParticipant.VenaContacts Is Nothing AndAlso mParticipant.VenaContacts.Count > 0 Then
                ' Orders VENA contacts newest first for the screens that read them.
                mParticipant.VenaContacts.Sort("ContactDate", SortDirection.Descending)

            End If

            'US 646
            If Not mServiceSite Is Nothing AndAlso mServiceSite.CanIssueEbt Then
                ' When the site can issue EBT, the EBT household item is shown at the top and the
                ' pictures and links below it are moved down to make room. Otherwise the item is
                ' hidden and the designer positions are kept.
                picEBTHouseholdDemo.Enabled = True
                lnkEBTHouseholdDemo.Enabled = True
                picEBTHouseholdDemo.Visible = True
                lnkEBTHouseholdDemo.Visible = True
                picEBTHouseholdDemo.Location = New System.Drawing.Point(38, 46)
                picHealthInformation.Location = New System.Drawing.Point(38, 74)
                picHWB.Location = New System.Drawing.Point(38, 99)
                picImmunization.Location = New System.Drawing.Point(38, 126)
                picDietIntake.Location = New System.Drawing.Point(38, 151)
                picRiskfactors.Location = New System.Drawing.Point(38, 179)

                lnkEBTHouseholdDemo.Location = New System.Drawing.Point(76, 52)
                lnkHealthInformation.Location = New System.Drawing.Point(76, 80)
                lnkHWB.Location = New System.Drawing.Point(76, 104)
                lnkImmunizations.Location = New System.Drawing.Point(76, 132)
                lnkVENA.Location = New System.Drawing.Point(76, 160)
                lnkRiskFactors.Location = New System.Drawing.Point(76, 187)
            Else
                picEBTHouseholdDemo.Enabled = False
                lnkEBTHouseholdDemo.Enabled = False
                picEBTHouseholdDemo.Visible = False
                lnkEBTHouseholdDemo.Visible = False
            End If
            ' Runs after the layout change so the icons are set on controls that are already
            ' placed and visible.
            RefreshIcons()

            'High Risk flag will be checked if any of the following are true
            'any risk factor is found, previous WIC status is Infant,
            'any risk factors with endorsement level is critical, or
            'there is a risk factor of hypertension

            chkHighRisk.Enabled = False
            ' The checkbox is display-only: it is disabled and mirrors IsHighRisk.
            If IsHighRisk() = True Then
                chkHighRisk.Checked = True
            Else
                chkHighRisk.Checked = False
            End If

            'set the issuance highlight color
            lblIssuanceVal.ForeColor = System.Drawing.SystemColors.Highlight

            Participant.Member.InvokedByCGS = True


            '******* Logic for Risk Factors and Health Information *************
            LoadRiskFactorReferences()
            ' Risk factors are loaded only when at least one reference row was found for the
            ' status and age category.
            If Not mRiskFactorReferences Is Nothing AndAlso mRiskFactorReferences.Count > 0 Then
                LoadRiskFactors()
            End If

            LoadHouseholdMemberInfo()

            ' The copy is taken after the risk factor and household loads, so it includes their
            ' results. The start date and cert history set below are not part of it.
            mOriginalParticipant = CType(mParticipant.Copy(), Participant.Participant)

            Dim EBTRulesEnabled As Boolean = False
            If Not mServiceSite Is Nothing Then
                If mServiceSite.CanIssueEbt = True Then
                    EBTRulesEnabled = True
                End If
            End If

            'Update StartDate of the Mid-Certification Assessment
            If Not Me.Participant.MidCertificationAssessment Is Nothing AndAlso Me.mParticipant.MidCertificationAssessment.MidCertificationId <> 0 AndAlso Me.mParticipant.MidCertificationAssessment.StartDate = Nothing Then
                ' Only an existing assessment with a nonzero id and no start date is stamped.
                ' Reopening the form therefore keeps the first start date. The service receives
                ' the staff member's name and the current time as a string, and the local copy is
                ' then set to Now.
                ServiceAgents.Instance.ParticipantServicesAgent.UpdateMidCertificationAssessment(Me.Participant.MidCertificationAssessment.MidCertificationId, MidCertificationUpdateMode.StartDate, ApplicationManager.CurrentStaffMember.Identity.Name, DateTime.Now.ToString())
                mParticipant.MidCertificationAssessment.StartDate = Now

                'Retrieve participant's cert history info
                Dim CertHistoryControl As New CertHistoryControl
                ' The cert history is fetched only in this first-open case and replaces the
                ' participant's CertHistoryControl.
                CertHistoryControl = ServiceAgents.Instance.ParticipantServicesAgent.GetCertHistoryControl(Me.Participant.MidCertificationAssessment.MidCertificationId, CGSMode.MidCertificationAssessment)

                'set the fields of the certhistory collection on the MCA screen
                mParticipant.CertHistoryControl = CertHistoryControl
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
    ''' <summary>
    ''' The title is "MCA" followed by the participant description. An LMP date is passed only for
    ''' pregnant, breastfeeding and non-breastfeeding members, and Nothing is passed for other
    ''' statuses.
    ''' </summary>
    Private Sub SetFormHeader()

        Dim CertificationIsValid As Boolean
        If Not mParticipant.Certification Is Nothing Then
            ' A missing certification is treated as invalid for the description.
            CertificationIsValid = mParticipant.Certification.IsValid()
        Else
            CertificationIsValid = False
        End If

        Dim mLMP As Date
        If Not mParticipant.Pregnancy Is Nothing Then
            mLMP = mParticipant.Pregnancy.LmpStartDate
            Select Case mParticipant.Member.WicStatusCode
                Case WicStatusCode.Pregnant, WicStatusCode.BreastFeeding, WicStatusCode.NonBreastFeeding
                Case Else
                    mLMP = Nothing
            End Select
        Else
            mLMP = Nothing
        End If

        Me.Text = "MCA" & WIC.Common.Utilities.GetParticipantDescription(mParticipant.Member.FirstName, mParticipant.Member.MiddleInitial, mParticipant.Member.LastName, mParticipant.Member.WicStatusCode, mParticipant.Member.DateOfBirth, mParticipant.Member.StateWicId, mParticipant.Member.HouseholdId, mLMP, mParticipant.Member.PendingCertificationId, CertificationIsValid)
    End Sub
    Private Sub frmMidCertificationAssessmentGuidedScript_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clears the flag on every close of this form.
        Participant.Member.CGSIsOpened = False
    End Sub
    Private Sub miWorkWithAnotherHHLDMem_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        WorkWithAnotherHouseholdMember()
    End Sub

    ''' <summary>
    ''' Menu handlers open the same screens as the links but all refresh the icons afterwards.
    ''' </summary>
    Private Sub miDemographics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDemographics.Click
        OpenDemographics()
        RefreshIcons()
    End Sub

    Private Sub miHealthInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miHealthInformation.Click
        OpenHealthInformation()
        RefreshIcons()
    End Sub

    Private Sub miHWB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miHWB.Click
        OpenHWB()
        RefreshIcons()
    End Sub

    Private Sub miImmunizations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miImmunizations.Click
        OpenImmunization()
        RefreshIcons()
    End Sub

    Private Sub miVENA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDietIntake.Click
        OpenVENA()
        RefreshIcons()
    End Sub

    Private Sub miRiskFactors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRiskFactors.Click
        OpenRiskFactors()

        RefreshIcons()
    End Sub

    Private Sub miReferrals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miReferrals.Click
        OpenReferrals()
        RefreshIcons()
    End Sub

    Private Sub miNutritionEdu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miNutritionEdu.Click
        OpenNutritionEducation()
        RefreshIcons()
    End Sub

    Private Sub miFoodPrescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFoodPrescription.Click
        OpenFoodPrescription()

        RefreshIcons()
    End Sub


    Private Sub miCreateSoapNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCreateSoapNote.Click
        OpenSOAPNotes()
        RefreshIcons()
    End Sub
    Private Sub miCPAFollowup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCPAFollowup.Click
        Try
            OpenCPAFollowup()
            RefreshIcons()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub miIssueChecks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenIssueChecks()
    End Sub


    Private Sub miParticipantSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Search()
    End Sub
    Private Sub miCertForErrors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ReviewCertification()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' This handler and the three after it pass a new Rules object and the resource manager to a
    ''' shared context-menu routine. The Finally block restores the cursor even when that routine
    ''' fails.
    ''' </summary>
    Private Sub miClearOnsiteList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim r As New Rules
            WIC.Windows.Participant.ContextMenu.ClearOnsiteList_Click(r, mResourceManager)
            r = Nothing
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim r As New Rules
            WIC.Windows.Participant.ContextMenu.ChangePassword_Click(r, mResourceManager)
            r = Nothing
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miSelectClinic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim r As New Rules
            ' The extra True argument is passed only to the clinic selection routine.
            WIC.Windows.Participant.ContextMenu.SelectClinic_Click(r, mResourceManager, True)
            r = Nothing
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miSetDefaultPrinters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim r As New Rules
            WIC.Windows.Participant.ContextMenu.SelectPrinters_Click(r, mResourceManager)
            r = Nothing
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miHelpOnScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miHelpOnScreen.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Sending F1 lets the help provider show the topic set up in Load, just as pressing
            ' the key would.
            SendKeys.Send("{F1}")
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miWicHelpTopics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miWicHelpTopics.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Opens the help file set in Load at its default page, without a topic.
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub miAboutWic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAboutWic.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            ' The About window is modal and is disposed as soon as it closes.
            Dim frm As New frmAbout
            frm.ShowDialog()
            frm.Dispose()
            frm = Nothing
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    Private Sub tbCommon_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tbManage_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbManage.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Dim ButtonIndex As Integer
        Try
            ' The action depends on the button's position in the toolbar: index 0 manages
            ' household alerts, index 1 manages notes, and any other index does nothing.
            ' Reordering the buttons changes which action runs.
            ButtonIndex = tbManage.Buttons.IndexOf(e.Button)
            Select Case ButtonIndex
                Case 0
                    ManageHouseholdAlerts()
                Case 1
                    ManageNotes()
                Case Else
            End Select
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region
End Class
