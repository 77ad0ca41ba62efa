' This part of the certification guided script form holds the participant checks that decide
' whether bloodwork is needed or recent, and the handlers that send link, menu and toolbar clicks
' to the form's Open routines and dialogs. It also holds the Load and Closing handlers and the
' code that loads reference data from the local cache. Load runs in a fixed order: header, images
' and menus, EBT-dependent layout, icons and the high-risk box, a risk factor save whose returned
' participant replaces Me.Participant, risk factor loading, an mOriginalParticipant snapshot, and
' finally cert history setup. Most screen-opening handlers call RefreshIcons after the screen
' returns. Closing clears the member's CGSIsOpened flag.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Utilities
Imports WIC.MailMerge
Imports WIC.Windows.Participant
Imports WIC.Participant.Participant
Imports WIC.ServiceAgents
Imports WIC.Participant
Imports WIC.Windows.Calendar
Imports WIC.LocalCache.BusinessRules
Imports WIC.Participant.Mapping
Imports WIC.Participant.ParticipantUtils
Imports WIC.Windows.Forms
Imports WIC.FoodInstruments
Imports WIC.Windows.FoodInstruments

Partial Public Class frmCertificationGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private methods "
#Region "Bloodwork"

#Region "Conditional bloodwork"

    ''' <summary>
    ''' True only when a date of birth is recorded and the age in months at today is at least 24.
    ''' AndAlso means an unset date (Date.MinValue) returns False without calling GetAgeInMonths.
    ''' For example, a child born 23 months ago gives False, and one born 24 months ago gives True.
    ''' </summary>
    Private Function TwoYearsOrOlder() As Boolean
        If Me.Participant.Member.DateOfBirth <> Date.MinValue AndAlso Common.Utilities.GetAgeInMonths(Me.Participant.Member.DateOfBirth, Date.Today) >= 24 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Compares only the calendar year of each result date, not a rolling twelve months. If today
    ''' falls in year Y, any result dated in Y-1 returns True, even one from its first day, while
    ''' results from year Y itself never count. The loop stops at the first match, and a Nothing or
    ''' empty collection gives False.
    ''' </summary>
    Private Function HasBloodworkContactsForLastYear() As Boolean
        Dim bloodwork As Bloodwork
        Dim anemiaResultYear As Integer
        If (Me.Participant.BloodworkItems Is Nothing = False) Then
            For Each bloodwork In Me.Participant.BloodworkItems
                anemiaResultYear = bloodwork.ResultDate.Year
                If (anemiaResultYear = DateTime.Today.Year - 1) Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Counts the results dated on or after one year before the certification start date, and
    ''' returns True only when more than one qualifies. With results at 3 and 13 months before the
    ''' start date, only one qualifies, so the method returns False. Adding a second result at 6
    ''' months before the start gives a count of 2 and returns True.
    ''' </summary>
    Private Function HasBloodworkRecords() As Boolean
        If (Me.Participant.BloodworkItems Is Nothing = False) Then
            Dim counter As Integer = 0
            ' The window is anchored to the certification start date, not to today, so the same
            ' records give the same answer no matter when the script is run.
            Dim bloodworkDate As Date = Me.Participant.Certification.StartDate.AddYears(-1)
            If (Me.Participant.BloodworkItems.Count > 0) Then
                For Each bloodwork As Bloodwork In Me.Participant.BloodworkItems
                    If (bloodwork.ResultDate >= bloodworkDate) Then
                        counter += 1
                    End If
                Next
            End If
            If (counter > 1) Then
                Return True
            End If
        End If
        Return False
    End Function

#End Region

    ''' <summary>
    ''' Decides from one result only: the collection's item 0 after sorting. A result whose day
    ''' difference to today is 100 returns True, and one at 89 returns False. A Nothing or empty
    ''' collection returns False.
    ''' </summary>
    Private Function IsBloodwork90DaysOrMoreOlder() As Boolean

        If (Me.Participant.BloodworkItems Is Nothing = False) Then
            If (Me.Participant.BloodworkItems.Count > 0) Then
                ' DateDiff with DateInterval.Day counts day boundaries between the result date and
                ' today, so the time of day on either date does not change the count.
                Dim daysBetweenCertificationStartDateAndOnsiteUpdateDate As Long

                'Sort the BloodworkItems by the first item
                Me.Participant.BloodworkItems.Sort("ResultDate", 1)

                'Get the first item
                Dim bloodwork As Bloodwork = Me.Participant.BloodworkItems.Item(0)

                ' The sort runs in place on the participant's own BloodworkItems, so any code that
                ' walks that collection later sees this new order.
                If (bloodwork IsNot Nothing) Then
                    'Calculate the difference
                    daysBetweenCertificationStartDateAndOnsiteUpdateDate = Microsoft.VisualBasic.DateAndTime.DateDiff(Microsoft.VisualBasic.DateInterval.Day, bloodwork.ResultDate, Date.Today)

                    If (daysBetweenCertificationStartDateAndOnsiteUpdateDate >= 90) Then
                        'Return the True value if difference is greater than or equal to 90
                        Return True
                    End If
                End If

            End If
        End If
        'Return the False value if there is no bloodwork record 
        Return False
    End Function

    ' Returns true if participant has anemia risk factor, else false.
    Private Function HasAnemia() As Boolean
        ' A CertificationId of 0 returns False before the service call, so no risk factor lookup
        ' is made without a certification.
        If (Me.Participant.Member.CertificationId = 0) Then
            Return False
        End If
        ' Risk factors are fetched from the service on every call and are not cached on the form.
        ' Callers that call this method repeatedly make one request per call.
        Dim riskFactors As WIC.Participant.RiskFactors = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetCertificationRiskFactors(Me.Participant.Member.CertificationId)
        If (riskFactors.Count > 0) Then
            'Construct filters to search 
            Dim filters As Filters = New Filters
            ' The collection matches on a single condition: the risk factor id column equal to
            ' AnemiaRFCode. Any other risk factors the certification carries have no effect on the
            ' result.
            filters.Add(New Filter(RiskFactorIdColumn, OperatorType.Equal, AnemiaRFCode), ComparerType.And)
            If (riskFactors.Contains(filters)) Then
                Return True
            End If
        End If

        Return False
    End Function

    'To display the Waiting List Dialog box
    Private Sub InvokeWaitingListDialog()
        ' Check if the logon staff member has the permission to view the Waiting List Dialog
        Try
            ' Staff members without the view-waiting-list permission get an exclamation box
            ' instead. Its text is resource 5001, with the #MSG# placeholder replaced by
            ' ViewWaitingListPermissionMessage.
            If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.OPTN_ACCESS_LEVEL, FeatureTypeEnum.VIEW_WAITING_LIST_ID) = True) Then
                Dim waitinglist As New Windows.Participant.frmWaitingListManager
                ' The dialog is modal, so Dispose runs only after the user closes it.
                waitinglist.ShowDialog()
                waitinglist.Dispose()

            Else
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", ViewWaitingListPermissionMessage), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch EX As Exception
            Throw EX
        End Try

    End Sub

    ''' <summary>
    ''' Closes the form without closing the participant folder.
    ''' </summary>
    Private Sub CloseCertification()

        ' The flag is cleared before Close, so anything that reads CloseParticipantFolder while
        ' the form closes or afterwards sees False.
        CloseParticipantFolder = False
        Me.Close()
    End Sub

    'As Per Local Agency Business Rule 22b
    Private Function IsBloodWorkRequiredForCGS() As Boolean
        ' Blood is decided by two rules in priority order. RequiresBloodIfNotPhysicallyPresent is
        ' checked only when RequiresBlood returns False. If RequiresBlood is True, infants need
        ' bloodwork only once their age in months reaches GetInfantBloodwork, and every other
        ' status needs it. Under the second rule, bloodwork is needed only when the participant is
        ' not physically present. With neither rule set, the result is False.
        Dim bloodworkRequired As Boolean = False

        If RequiresBlood() = True Then
            'Infants require bloodwork only once they reach the bloodwork age limit
            If Me.Participant.Certification.WicStatusCode = Enums.WicStatusCode.Infant Then
                ' An infant with no recorded date of birth never needs bloodwork under the first
                ' rule.
                If Me.Participant.Member.DateOfBirth <> Date.MinValue Then
                    ' Age is compared as a Double against the limit. If GetInfantBloodwork
                    ' returned 9, an infant aged 8 months would give False and one aged 9 months
                    ' would give True.
                    Dim currentInfantAgeInMonths As Double = Common.Utilities.GetAgeInMonths(Me.Participant.Member.DateOfBirth, Date.Today)

                    If currentInfantAgeInMonths >= GetInfantBloodwork() Then
                        bloodworkRequired = True

                    End If
                End If
            Else
                ' for non-infant WIC status bloodwork required
                bloodworkRequired = True
            End If
            'Local Agency Business Rule 22c
        ElseIf RequiresBloodIfNotPhysicallyPresent() = True Then
            If Me.Participant.Certification.IsPhysicallyPresent = False Then
                bloodworkRequired = True

            End If
        End If

        Return bloodworkRequired
    End Function

#End Region

#Region "Context menu clicks"

    ''' <summary>
    ''' Only the SOAP note, risk factor, EBT household and CPA follow-up links call RefreshIcons
    ''' after their screen returns. The other links only open the screen. Apart from CPA follow-up,
    ''' exceptions from these handlers are not caught here.
    ''' </summary>
    Private Sub lnkDemographic_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDemographic.LinkClicked
        OpenDemographics()
    End Sub

    Private Sub lnkHealthInformation_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHealthInformation.LinkClicked
        OpenHealthInformation()
    End Sub

    Private Sub lnkCreateSoapNote_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCreateSoapNote.LinkClicked
        OpenSOAPNotes()
        RefreshIcons()
    End Sub

    Private Sub lnkHWB_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHWB.LinkClicked
        OpenHWB()
    End Sub

    Private Sub lnkImmunizations_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkImmunizations.LinkClicked
        OpenImmunization()
    End Sub

    Private Sub lnkVENA_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkVENA.LinkClicked
        OpenVENA()
    End Sub

    Private Sub lnkRiskFactors_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRiskFactors.LinkClicked
        OpenRiskFactors()
        RefreshIcons()
    End Sub

    Private Sub lnkReferrals_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkReferrals.LinkClicked
        OpenReferrals()
    End Sub

    Private Sub lnkNutritionEdu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkNutritionEdu.LinkClicked
        OpenNutritionEducation()
    End Sub

    Private Sub lnkFoodPrescription_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFoodPrescription.LinkClicked
        OpenFoodPrescription()
    End Sub

    Private Sub lnkEBTHouseholdDemo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEBTHouseholdDemo.LinkClicked
        OpenEBTHouseholdDemo()
        RefreshIcons()
    End Sub

    Private Sub lnkCPADeterminedFollowup_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCPADeterminedFollowup.LinkClicked
        ' Exceptions from the CPA follow-up screen, or from the icon refresh after it, are shown
        ' through HandleException with the form title as caption.
        Try

            OpenCPAFollowup()
            RefreshIcons()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub lnkIssueChecks_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkIssueChecks.LinkClicked
        OpenIssueChecks()
    End Sub

#End Region

#End Region

#Region " Form events "

    ''' <summary>
    ''' The help file path is built relative to the application base directory, one folder up, and
    ''' HelpProvider1 keeps it for F1 help and the help topics menu item.
    ''' </summary>
    Private Sub frmCertificationGuidedScript_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the application Help path in HelpProvider object

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        ' All setup steps share one Try block. If any step fails, the steps after it are skipped
        ' and the error goes to HandleException while the form still loads. In that case later
        ' state such as mOriginalParticipant or CertHistoryControl stays unset.
        Try
            SetFormHeader()

            mCurrentApplicationAreaCode = "18"

            LoadImages()

            SetToolTip()

            LoadEducationTopics()

            'Assign the appropriate context menus to the toolbar buttons
            Me.tbbSystemOutputs.DropDownMenu = New Windows.Participant.ContextMenu(Windows.Participant.ContextMenu.WicMenuTypeEnum.Outputs, AddressOf Me.ContextMenuEvents)
            ' Both toolbar drop-downs send their item clicks back through ContextMenuEvents, and
            ' the menu type chooses which items appear.
            Me.tbbSystemTools.DropDownMenu = New Windows.Participant.ContextMenu(Windows.Participant.ContextMenu.WicMenuTypeEnum.Tools, AddressOf Me.ContextMenuEvents)

            'enable or disable immunization depending on wicstatus code of certifcation
            If (Me.Participant.Certification.WicStatusCode = Enums.WicStatusCode.Infant) Or (Me.Participant.Certification.WicStatusCode = Enums.WicStatusCode.Child) Then
                ' Immunizations are available only for infant and child certifications. The link
                ' and the menu item are always enabled or disabled together.
                lnkImmunizations.Enabled = True
                miImmunizations.Enabled = True
            Else
                lnkImmunizations.Enabled = False
                miImmunizations.Enabled = False
            End If

            ' VENA contacts are sorted in place by ContactDate, and only when the collection
            ' exists and is not empty.
            If (Me.mParticipant.VenaContacts IsNot Nothing) Then
                If (Me.mParticipant.VenaContacts.Count > 0) Then
                    Me.mParticipant.VenaContacts.Sort("ContactDate", 1)
                End If
            End If

            ' When the service site can issue EBT, the EBT household row is shown first and the
            ' icons and links below it are moved to fixed pixel positions. Otherwise the EBT row
            ' is hidden and the designer positions stay. Changing the designer layout means
            ' updating these coordinates too.
            If (Me.mServiceSite IsNot Nothing) AndAlso (Me.mServiceSite.CanIssueEbt) Then
                Me.picEBTHouseholdDemo.Enabled = True
                Me.lnkEBTHouseholdDemo.Enabled = True
                Me.picEBTHouseholdDemo.Visible = True
                Me.lnkEBTHouseholdDemo.Visible = True
                Me.picEBTHouseholdDemo.Location = New Point(38, 46)
                Me.picHealthInformation.Location = New Point(38, 74)
                Me.picHWB.Location = New Point(38, 99)
                Me.picImmunization.Location = New Point(38, 126)
                Me.picDietIntake.Location = New Point(38, 151)
                Me.picRiskfactors.Location = New Point(38, 179)
                Me.lnkEBTHouseholdDemo.Location = New Point(76, 52)
                Me.lnkHealthInformation.Location = New Point(76, 80)
                Me.lnkHWB.Location = New Point(76, 104)
                Me.lnkImmunizations.Location = New Point(76, 132)
                Me.lnkVENA.Location = New Point(76, 160)
                Me.lnkRiskFactors.Location = New Point(76, 187)
            Else
                Me.picEBTHouseholdDemo.Enabled = False
                Me.lnkEBTHouseholdDemo.Enabled = False
                Me.picEBTHouseholdDemo.Visible = False
                Me.lnkEBTHouseholdDemo.Visible = False
            End If

            ' Icons are refreshed here, before the high-risk box is set and before the risk factor
            ' save below.
            RefreshIcons()

            'Set the High Risk checkbox to disabled (non changeable but checked based on risk factor)
            Me.chkHighRisk.Enabled = False

            ' The high-risk box is disabled for user input, so IsHighRisk alone decides whether it
            ' is checked, and only at load time.
            If IsHighRisk() = True Then
                Me.chkHighRisk.Checked = True
            Else
                Me.chkHighRisk.Checked = False
            End If

            'Set the issuance set to highlight color
            Me.lblIssuanceVal.ForeColor = SystemColors.Highlight

            'Set invoked by CGS flag so the save processes can handle properly
            Me.Participant.Member.InvokedByCGS = True

            'Save the risk factors so that the values entered from VENA are kept
            Me.Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(Me.Participant)

            ' The save above replaces Me.Participant with the participant the service returns.
            ' InvokedByCGS is set before the save so the save can tell the call comes from the
            ' script. Risk factor references and risk factors are therefore loaded against the
            ' saved participant.
            LoadRiskFactorReferences()

            ' LoadRiskFactors runs only when the references list exists and has entries, so a
            ' status with no matching references loads no risk factors.
            If mRiskFactorReferences IsNot Nothing Then
                If mRiskFactorReferences.Count > 0 Then
                    LoadRiskFactors()
                End If

            End If

            LoadHouseholdMemberInfo()

            ' The snapshot is taken after the risk factor save and all loads, so the baseline copy
            ' already includes them.
            mOriginalParticipant = Me.mParticipant.Copy()

            ' This repeats the EBT condition used for the layout above, so the cert steps are
            ' created with the same EBT setting the screen shows.
            Dim isEbtEnabled As Boolean = False
            If Me.mServiceSite IsNot Nothing Then
                If Me.mServiceSite.CanIssueEbt Then
                    isEbtEnabled = True
                End If
            End If
            ' Cert steps are created in the certification history in Certification mode. The call
            ' also passes the EBT flag, the staff identity name, the current time as text and the
            ' machine id. DateTime.Now.ToString uses the current culture's format.
            WIC.ServiceAgents.Instance.ParticipantServicesAgent().CreateCertStepsInCertHistory(mParticipant.Certification.CertificationId, WIC.Common.Enums.CGSMode.Certification, isEbtEnabled, ApplicationManager.CurrentStaffMember.Identity.Name, DateTime.Now.ToString, Common.Utilities.GetMachineId())

            ' The new instance is replaced at once by the one the service returns. The service
            ' result is the one stored on the participant for later steps.
            Dim historyControl As New CertHistoryControl
            historyControl = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetCertHistoryControl(mParticipant.Certification.CertificationId, WIC.Common.Enums.CGSMode.Certification)
            mParticipant.CertHistoryControl = historyControl

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' A certification counts as valid only when it exists and IsValid returns True. A missing
    ''' certification gives False.
    ''' </summary>
    Private Sub SetFormHeader()
        Dim isCertCountable As Boolean = If(Me.mParticipant.Certification IsNot Nothing, Me.mParticipant.Certification.IsValid(), False)
        Dim lmpStartDate As Date
        ' The LMP start date is passed only when a pregnancy record exists and the member's status
        ' is pregnant, breastfeeding or non-breastfeeding.
        If (Me.mParticipant.Pregnancy IsNot Nothing) Then
            lmpStartDate = Me.mParticipant.Pregnancy.LmpStartDate
            Select Case Me.mParticipant.Member.WicStatusCode
                ' The empty Case keeps the pregnancy LMP date for these three statuses.
                Case Enums.WicStatusCode.Pregnant, Enums.WicStatusCode.BreastFeeding, Enums.WicStatusCode.NonBreastFeeding
                Case Else
                    ' Assigning Nothing to a Date gives its default value, Date.MinValue, not a
                    ' null.
                    lmpStartDate = Nothing
            End Select
        Else
            lmpStartDate = Nothing
        End If
        ' The title is "CGS" joined directly to the participant description, with no separator
        ' added here.
        Me.Text = "CGS" & Common.Utilities.GetParticipantDescription(Me.mParticipant.Member.FirstName, Me.mParticipant.Member.MiddleInitial, Me.mParticipant.Member.LastName, Me.mParticipant.Member.WicStatusCode, Me.mParticipant.Member.DateOfBirth, Me.mParticipant.Member.StateWicId, Me.mParticipant.Member.HouseholdId, lmpStartDate, Me.mParticipant.Member.PendingCertificationId, isCertCountable)
    End Sub

    ''' <summary>
    ''' Clearing the flag here allows other processes to run once the form is closing. This runs on
    ''' every Closing event, whatever path started the close.
    ''' </summary>
    Private Sub frmCertificationGuidedScript_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'Set the CGS opened flag back to false so those processes are allowed
        Me.Participant.Member.CGSIsOpened = False
    End Sub

#End Region

#Region " Context menu events "

    Private Sub miWorkWithAnotherHHLDMem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miWorkWithAnotherHHLDMem.Click
        WorkWithAnotherHouseholdMember()
    End Sub

    ''' <summary>
    ''' Each menu item opens its screen and then calls RefreshIcons. Only CPA follow-up catches
    ''' exceptions here.
    ''' </summary>
    Private Sub miDemographics_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDemographics.Click
        OpenDemographics()
        RefreshIcons()
    End Sub

    Private Sub miHealthInformation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miHealthInformation.Click
        OpenHealthInformation()
        RefreshIcons()
    End Sub

    Private Sub miHWB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miHWB.Click
        OpenHWB()
        RefreshIcons()
    End Sub

    Private Sub miImmunizations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miImmunizations.Click
        OpenImmunization()
        RefreshIcons()
    End Sub

    ''' <summary>
    ''' This handler is wired to miDietIntake.Click, not to a control named after VENA.
    ''' </summary>
    Private Sub miVENA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDietIntake.Click
        OpenVENA()
        RefreshIcons()
    End Sub

    Private Sub miRiskFactors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miRiskFactors.Click
        OpenRiskFactors()
        RefreshIcons()
    End Sub

    Private Sub miReferrals_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miReferrals.Click
        OpenReferrals()
        RefreshIcons()
    End Sub

    Private Sub miNutritionEdu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miNutritionEdu.Click
        OpenNutritionEducation()
        RefreshIcons()
    End Sub

    Private Sub miFoodPrescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFoodPrescription.Click
        OpenFoodPrescription()
        RefreshIcons()
    End Sub

    Private Sub miCreateSoapNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCreateSoapNote.Click
        OpenSOAPNotes()
        RefreshIcons()
    End Sub

    ''' <summary>
    ''' The menu version of CPA follow-up handles errors the same way as its link.
    ''' </summary>
    Private Sub miCPAFollowup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCPAFollowup.Click
        Try

            OpenCPAFollowup()
            RefreshIcons()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub miIssueChecks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miIssueChecks.Click
        OpenIssueChecks()
    End Sub

    Private Sub miParticipantSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miParticipantSearch.Click
        Search()
    End Sub

    Private Sub miCertForErrors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCertForErrors.Click
        Try
            ReviewCertification()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The clear onsite list, change password, select clinic and printer items all follow one
    ''' pattern. Each shows a wait cursor, passes a new Rules object and the resource manager to a
    ''' shared ContextMenu routine, and restores the cursor in Finally, even when HandleException
    ''' reports an error.
    ''' </summary>
    Private Sub miClearOnsiteList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miClearOnsiteList.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim rule As New DRALENIA.BPDS.Rules
            Windows.Participant.ContextMenu.ClearOnsiteList_Click(rule, mResourceManager)
            rule = Nothing

        Catch ex As Exception
            Me.HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miChangePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miChangePassword.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim rule As New DRALENIA.BPDS.Rules
            Windows.Participant.ContextMenu.ChangePassword_Click(rule, mResourceManager)
            rule = Nothing

        Catch ex As Exception
            Me.HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miSelectClinic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSelectClinic.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            'this confirmation message bypassing, because Close CGS is causing issue
            Dim rule As New DRALENIA.BPDS.Rules
            ' The third argument, True, is the one extra input compared with the other shared menu
            ' routines.
            Windows.Participant.ContextMenu.SelectClinic_Click(rule, mResourceManager, True)
            rule = Nothing

        Catch ex As Exception
            Me.HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miSetDefaultPrinters_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSetDefaultPrinters.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim rule As New DRALENIA.BPDS.Rules
            Windows.Participant.ContextMenu.SelectPrinters_Click(rule, mResourceManager)
            rule = Nothing

        Catch ex As Exception
            Me.HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miHelpOnScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miHelpOnScreen.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Sends an F1 key press, so on-screen help comes from HelpProvider1's response to F1
            ' and not from a direct call.
            System.Windows.Forms.SendKeys.Send("{F1}")
        Catch ex As Exception
            Me.HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miWicHelpTopics_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miWicHelpTopics.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Opens the help file whose path Load stored in HelpNamespace.
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
        Catch ex As Exception
            Me.HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miAboutWic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miAboutWic.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The About dialog is modal and is disposed after the user closes it.
            Dim about As New Windows.Common.frmAbout()
            about.ShowDialog()
            about.Dispose()
            about = Nothing

        Catch ex As Exception
            Me.HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Toolbar button click events "

    ''' <summary>
    ''' Actions are chosen by the button's index in the toolbar, so reordering the buttons changes
    ''' which action runs. Index 2 is matched but does nothing.
    ''' </summary>
    Private Sub tbCommon_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbCommon.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case tbCommon.Buttons.IndexOf(e.Button)
                Case 0 ' Search Criteria.
                    Search()
                Case 1 ' Waiting List.
                    InvokeWaitingListDialog()
                Case 2 ' Filter Criteria.

            End Select

        Catch ex As Exception
            Me.HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 opens household alerts and index 1 opens notes. Any other index does nothing.
    ''' </summary>
    Private Sub tbManage_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbManage.ButtonClick
        Me.Cursor = Cursors.WaitCursor

        Try
            Select Case tbManage.Buttons.IndexOf(e.Button)
                Case 0 ' Alerts.
                    Me.ManageHouseholdAlerts()
                Case 1 ' Notes.
                    Me.ManageNotes()
            End Select

        Catch ex As Exception
            Me.HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 reviews the certification for errors, index 1 ends it with the argument False, and
    ''' index 2 closes the form without closing the participant folder.
    ''' </summary>
    Private Sub tbCertGuidedScript_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbCertGuidedScript.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case tbCertGuidedScript.Buttons.IndexOf(e.Button)
                Case 0 ' Check for Errors.
                    ReviewCertification()
                Case 1 ' End Cert.
                    EndCertification(False)
                Case 2 ' Close Cert.
                    CloseCertification()
            End Select

        Catch ex As Exception
            Me.HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same End Cert call and argument as toolbar button 1.
    ''' </summary>
    Private Sub miEndCert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miEndCert.Click
        Try
            EndCertification(False)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    Private Sub miCloseCert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCloseCert.Click
        Try
            CloseCertification()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region " Output Menu events "
    ''' <summary>
    ''' The permission check happens inside InvokeWaitingListDialog. With no Try here, an exception
    ''' it rethrows leaves this handler unhandled.
    ''' </summary>
    Private Sub miWaitinglist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miWaitinglist.Click
        InvokeWaitingListDialog()
    End Sub

    Private Sub miDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miDocuments.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim generateDoc As New Windows.Participant.frmGenerateDocuments()

            generateDoc.ShowDialog()
            generateDoc.Dispose()
        Catch ex As Exception
            Me.HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The labels form is created before the wait cursor and outside the Try, so the Finally cursor
    ''' reset covers only the dialog itself.
    ''' </summary>
    Private Sub miLabels_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miLabels.Click
        Dim generateLabels As New Windows.Participant.frmGenerateLabels()
        Me.Cursor = Cursors.WaitCursor
        Try
            generateLabels.ShowDialog()
            generateLabels.Dispose()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miReports.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' In SRO application mode the state office report list opens. In every other mode the
            ' general report selection opens.
            If (Common.Utilities.ApplicationMode = Common.Utilities.ApplicationModeType.SRO) Then
                Dim reporting As New Windows.Participant.frmStateOfficeReportList()
                reporting.ShowDialog()
                reporting.Dispose()
            Else
                Dim selectReports As New Windows.Participant.frmGenerateReports()
                selectReports.ShowDialog()
                selectReports.Dispose()
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Data Processing"
    ''' <summary>
    ''' Replaces mEducationTopics with a new collection and fills it from the local cache education
    ''' topic table with no filter, so every cached topic is loaded.
    ''' </summary>
    Private Sub LoadEducationTopics()
        mEducationTopics = New WIC.Participant.EducationTopics
        Dim referenceData As New LocalCache.LocalReferenceData()
        referenceData.GetData(LocalCache.LocalReferenceData.TableEnum.EducationTopic, EducationTopicMapping.GetMappings(), mEducationTopics, Nothing, False)
    End Sub

    ''' <summary>
    ''' References are filtered by the certification's WIC status and the age category from status
    ''' and date of birth, joined with And. When no age category is found, the filter uses an empty
    ''' id string, so the match depends on references stored with an empty AgeCategoryId.
    ''' </summary>
    Private Sub LoadRiskFactorReferences()
        Dim currentAgeCategory As Common.AgeCategory = GetAgeCategory(Me.Participant.Certification.WicStatusCode, Me.Participant.Member.DateOfBirth)
        Dim currentAgeCategoryID As String
        If (currentAgeCategory IsNot Nothing) Then
            currentAgeCategoryID = currentAgeCategory.AgeCategoryId
        Else
            currentAgeCategoryID = String.Empty
        End If
        ' Create filters.
        Dim filters As New Filters
        Dim referenceData As LocalCache.LocalReferenceData
        Dim extraFilters As New Filters

        filters.Add(New Filter("WicStatus", OperatorType.Equal, Me.Participant.Certification.WicStatusCode), ComparerType.And)
        filters.Add(New Filter("AgeCategoryId", OperatorType.Equal, currentAgeCategoryID), ComparerType.And)

        ' Create the LocalCache object.
        referenceData = New LocalCache.LocalReferenceData()

        ' Results are read into mRiskFactorReferences, which Load checks for Nothing and count
        ' before it loads risk factors.
        referenceData.GetData(LocalCache.LocalReferenceData.TableEnum.RiskFactorReference, RiskFactorReferenceMapping.GetMappings(), mRiskFactorReferences, filters, False)

    End Sub

#End Region
End Class
