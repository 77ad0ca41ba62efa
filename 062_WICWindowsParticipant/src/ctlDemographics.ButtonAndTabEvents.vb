' Handles the demographics control's button clicks, tab changes and field-level input events, all
' working on the shared mParticipant and the baseline copy mOriginalParticipant. The Load handler
' takes that baseline, and when the service site can issue EBT it also copies the household
' account so later changes can be compared against it. The dialog handlers (copy demographics,
' race/ethnicity, income calculator) seed a modal form from mParticipant and, on OK, write the
' results back into controls or the participant; the race/ethnicity path also saves through the
' participant services agent. Tab changes initialize and reload the sub-tabs and set the help
' keyword, while the field handlers normalize ZIP, phone and nighttime-location input. Most event
' handlers send exceptions to the parent form's HandleException.
Imports System.Text
Imports System.Linq
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinMaskedEdit
Imports WIC.LocalCache
Imports WIC.Reporting
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Windows.Common.Extensions
Imports WIC.Common.Enums
Imports WIC.Shared

Partial Public Class ctlDemographics
    Inherits ctlParticipantControlBase

#Region " Event handlers region "

    ''' <summary>
    ''' Opens frmCopyDemographics seeded with the current household, StateWicID and participant, and
    ''' on OK reads back the participant the user picked. With ReplaceExistingInfo set, every
    ''' representative name, education, insurance, marital status, language and (under the capture
    ''' rule) medical home field is overwritten. Otherwise only fields that are still blank are
    ''' filled. The Finally block disposes the dialog and restores the cursor even when an exception
    ''' is reported.
    ''' </summary>
    Private Sub btnCopyDemographics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyDemographics.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmCopyDemographics As New frmCopyDemographics
        Try
            frmCopyDemographics.SelectedHouseholdId = mParticipant.Member.HouseholdId
            frmCopyDemographics.SelectedStateWicId = mParticipant.Member.StateWicID
            frmCopyDemographics.Participant = mParticipant
            If frmCopyDemographics.ShowDialog() = DialogResult.OK Then
                Dim p As WIC.Participant.Participant
                p = frmCopyDemographics.Participant
                ' Replace mode copies names untrimmed and overwrites whatever the user had already
                ' typed.
                If frmCopyDemographics.ReplaceExistingInfo = True Then
                    txtAuthRepFirst.Text = p.Household.AuthRepFirstName
                    txtAuthRepLast.Text = p.Household.AuthRepLastName
                    txtAuthRepMI.Text = p.Household.AuthRepMiddleInitial
                    txtAltAuthRepFirst.Text = p.Household.AltRep1FirstName
                    txtAltAuthRepLast.Text = p.Household.AltRep1LastName
                    txtAltAuthRepMI.Text = p.Household.AltRep1MiddleInitial
                    txtProxyFirst.Text = p.Household.AltRep2FirstName
                    txtProxyLast.Text = p.Household.AltRep2LastName
                    txtProxyMI.Text = p.Household.AltRep2MiddleInitial

                    ' A code that is blank after trimming clears the combo rather than being
                    ' assigned as its value, so a code of spaces leaves no selection.
                    If p.Household.AuthRepEducationLevel.Trim <> "" Then
                        Me.ucboEducationLevel.Value = p.Household.AuthRepEducationLevel
                    Else
                        Me.ucboEducationLevel.Value = Nothing
                    End If

                    If p.Member.InsuranceTypeCode.Trim <> "" Then
                        Me.ucboInsuranceType.Value = p.Member.InsuranceTypeCode
                    Else
                        Me.ucboInsuranceType.Value = Nothing
                    End If

                    If p.Household.AuthRepMaritalStatus.Trim <> "" Then
                        Me.ucboMaritalStatus.Value = p.Household.AuthRepMaritalStatus
                    Else
                        Me.ucboMaritalStatus.Value = Nothing
                    End If

                    ' In replace mode the medical home is assigned even when the source id is 0,
                    ' unlike the merge branch below.
                    If BusinessRules.GetCaptureMedicalHome Then
                        Me.cboMedicalHome.SelectedValue = p.Member.MedicalHomeID
                    End If

                    If p.Household.Language1Code.Trim <> "" Then
                        Me.ucboLanguage1.Value = p.Household.Language1Code
                    Else
                        Me.ucboLanguage1.Value = Nothing
                    End If
                Else
                    ' Merge mode treats each name group as a unit: it is copied only when all
                    ' three of its boxes are blank. For example, if only the middle initial box
                    ' holds "J", the whole authorized representative group is left as is. Copied
                    ' names are trimmed here.
                    If txtAuthRepLast.Text.Trim = String.Empty AndAlso txtAuthRepFirst.Text.Trim = String.Empty AndAlso txtAuthRepMI.Text.Trim = String.Empty Then
                        txtAuthRepLast.Text = p.Household.AuthRepLastName.Trim
                        txtAuthRepFirst.Text = p.Household.AuthRepFirstName.Trim
                        txtAuthRepMI.Text = p.Household.AuthRepMiddleInitial.Trim
                    End If
                    If txtAltAuthRepLast.Text.Trim = String.Empty AndAlso txtAltAuthRepFirst.Text.Trim = String.Empty AndAlso txtAltAuthRepMI.Text.Trim = String.Empty Then
                        txtAltAuthRepLast.Text = p.Household.AltRep1LastName.Trim
                        txtAltAuthRepFirst.Text = p.Household.AltRep1FirstName.Trim
                        txtAltAuthRepMI.Text = p.Household.AltRep1MiddleInitial.Trim
                    End If
                    If txtProxyLast.Text.Trim = String.Empty AndAlso txtProxyFirst.Text.Trim = String.Empty AndAlso txtProxyMI.Text.Trim = String.Empty Then
                        txtProxyLast.Text = p.Household.AltRep2LastName.Trim
                        txtProxyFirst.Text = p.Household.AltRep2FirstName.Trim
                        txtProxyMI.Text = p.Household.AltRep2MiddleInitial.Trim
                    End If
                    ' Education, insurance, marital status and language are filled only when the
                    ' combo has no value or shows no text, so an existing choice is never replaced
                    ' in merge mode.
                    If (ucboEducationLevel.Value = Nothing OrElse ucboEducationLevel.Text = String.Empty) Then
                        If p.Household.AuthRepEducationLevel = String.Empty Then
                            ucboEducationLevel.Value = Nothing
                        Else
                            ucboEducationLevel.Value = p.Household.AuthRepEducationLevel
                        End If
                    End If
                    If (ucboInsuranceType.Value Is Nothing OrElse ucboInsuranceType.Text = String.Empty) Then
                        If p.Member.InsuranceTypeCode = String.Empty Then
                            ucboInsuranceType.Value = Nothing
                        Else
                            ucboInsuranceType.Value = p.Member.InsuranceTypeCode
                        End If
                    End If

                    If (ucboMaritalStatus.Value Is Nothing OrElse ucboMaritalStatus.Text = String.Empty) Then
                        If p.Household.AuthRepMaritalStatus = String.Empty Then
                            ucboMaritalStatus.Value = Nothing
                        Else
                            ucboMaritalStatus.Value = p.Household.AuthRepMaritalStatus
                        End If
                    End If
                    ' Medical home is merged only when nothing is selected or its text is blank,
                    ' the capture rule is on, and the source id is nonzero, so an id of 0 never
                    ' overwrites the combo.
                    If (cboMedicalHome.SelectedIndex = -1 Or cboMedicalHome.Text = String.Empty) AndAlso (BusinessRules.GetCaptureMedicalHome And p.Member.MedicalHomeID <> 0) Then
                        cboMedicalHome.SelectedValue = p.Member.MedicalHomeID
                    End If
                    If (ucboLanguage1.Value Is Nothing OrElse ucboLanguage1.Text = String.Empty) Then
                        If p.Household.Language1Code = String.Empty Then
                            ucboLanguage1.Value = Nothing
                        Else
                            ucboLanguage1.Value = p.Household.Language1Code
                        End If
                    End If
                End If
                p = Nothing
            End If
        Catch ex As Exception
            ' Errors from the dialog or from assigning values are shown by the parent form under
            ' its own caption instead of propagating.
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            frmCopyDemographics.Dispose()
            frmCopyDemographics = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the race/ethnicity selector seeded with the member's current tribe and race codes; it
    ''' is read-only unless the application mode is Edit. On OK the two codes are written into
    ''' mParticipant. When the control sits in frmParticipantFolder and either code now differs from
    ''' the baseline, the change is saved straight away.
    ''' </summary>
    Private Sub btnRaceEthnicity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRaceEthnicity.Click
        Dim frmSelectRaceEthnicity As New frmSelectRaceEthnicity
        Try
            frmSelectRaceEthnicity.SelectedTribeCode = mParticipant.Member.TribeCode
            frmSelectRaceEthnicity.SelectedRaceEthnicityCode = mParticipant.Member.RaceEthnicityCode
            frmSelectRaceEthnicity.ReadOnly = Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Edit)
            If frmSelectRaceEthnicity.ShowDialog() = DialogResult.OK Then
                mParticipant.Member.TribeCode = frmSelectRaceEthnicity.SelectedTribeCode
                mParticipant.Member.RaceEthnicityCode = frmSelectRaceEthnicity.SelectedRaceEthnicityCode

                ' Check if this is screen in 'Edit" state from the participant folder
                If Me.ParentForm.Name = "frmParticipantFolder" And _
                   ((mParticipant.Member.RaceEthnicityCode <> mOriginalParticipant.Member.RaceEthnicityCode) Or _
                    (mParticipant.Member.TribeCode <> mOriginalParticipant.Member.TribeCode)) Then
                    ' Participant is not changed even if we have local participant changed
                    Dim originalParticipant As WIC.Participant.Participant = CType(mOriginalParticipant.Copy, WIC.Participant.Participant)
                    ' The save is built from a copy of the baseline with only the two codes
                    ' changed, so the record sent to the service carries none of the other
                    ' in-memory edits on mParticipant. mParticipant is then replaced by whatever
                    ' the save returns.
                    originalParticipant.Member.RaceEthnicityCode = mParticipant.Member.RaceEthnicityCode
                    originalParticipant.Member.TribeCode = mParticipant.Member.TribeCode
                    mParticipant = Instance.ParticipantServicesAgent().SaveParticipant(originalParticipant)
                    ' Bringing the baseline's two codes in line with the saved values makes the
                    ' next comparison treat them as unchanged, so the same selection is not saved
                    ' twice.
                    mOriginalParticipant.Member.RaceEthnicityCode = mParticipant.Member.RaceEthnicityCode
                    mOriginalParticipant.Member.TribeCode = mParticipant.Member.TribeCode
                End If
            End If
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            frmSelectRaceEthnicity.Dispose()
            frmSelectRaceEthnicity = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Takes the baseline snapshots the rest of the control compares against, then applies
    ''' business-rule settings such as SSN visibility and the email pattern.
    ''' </summary>
    Private Sub ctlDemographics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim oResourceManager As New ResourceManager
            Me.btnIncomeCalculator.Appearance.Image = oResourceManager.GetImage(24)

            HideSSN(Not BusinessRules.HideSSN)
            ' mOriginalParticipant is a copy taken at load time; the race/ethnicity handler
            ' compares against it and then updates it.
            mOriginalParticipant = CType(mParticipant.Copy, WIC.Participant.Participant)

            'Flags to determine if at load time certain sub-tabs are enabled or not
            If mServiceSite.CanIssueEbt Then
                ' The EBT account is loaded only for sites that can issue EBT; if nothing was
                ' loaded, no baseline account is created.
                LoadEBTHouseholdAccount()
                If (Not mEbtHouseholdAccount Is Nothing) Then
                    ' The baseline account is built around a fresh empty dataset and then given a
                    ' copy of the live dataset, so later edits to mEbtHouseholdAccount do not show
                    ' up in the baseline.
                    mOriginalEbtHouseholdAccount = New EBTHouseholdAccount(New dsEBTHouseholdAccount, Environment.MachineName)
                    mOriginalEbtHouseholdAccount.DataSet = CType(mEbtHouseholdAccount.DataSet.Copy, dsEBTHouseholdAccount)
                End If
            End If
            oResourceManager = Nothing
            txtEmail.Pattern = LocalCache.BusinessRules.GetEmailPattern()
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Fills mEbtHouseholdAccount from the given participant's household contact and mailing
    ''' details for the requested account action. Only the cardholder name differs between cases,
    ''' and it is chosen before the single LoadFromSpirit call.
    ''' </summary>
    Public Sub LoadEbtFromSpirit(ByVal participant As WIC.Participant.Participant, ByVal actionCode As WIC.Common.Utilities.EBTHouseholdAccountActionCode)
        Dim firstName As String = String.Empty
        Dim mi As String = String.Empty
        Dim lastName As String = String.Empty


        If actionCode = WIC.Common.Utilities.EBTHouseholdAccountActionCode.OpenPrimaryAccount Then

            ' The underscore test reads mParticipant's household cardholder id, while the names
            ' below come from the participant argument. An id containing "_" means names come from
            ' GetProxyName; otherwise the member's own names are used.
            If InStr(mParticipant.Household.EbtPrimaryCardholderID, "_") > 0 Then

                Dim ProxyNames As String()
                ' Only entries 1, 2 and 3 of the returned array are used (first, middle, last), so
                ' the array must hold at least four elements or indexing throws.
                ProxyNames = EbtHouseholdAccount.GetProxyName(participant, WIC.Common.Utilities.EBTHouseholdAccountActionCode.OpenPrimaryAccount)
                firstName = ProxyNames(1)
                mi = ProxyNames(2)
                lastName = ProxyNames(3)
            Else
                firstName = participant.Member.FirstName
                mi = participant.Member.MiddleInitial
                lastName = participant.Member.LastName
            End If
        Else
            ' Every action other than OpenPrimaryAccount takes this branch, which checks the
            ' alternate cardholder id and always asks GetProxyName for the alternate account.
            If InStr(mParticipant.Household.EbtAlternateCardholderID, "_") > 0 Then
                Dim ProxyNames As String()
                ProxyNames = EbtHouseholdAccount.GetProxyName(participant, WIC.Common.Utilities.EBTHouseholdAccountActionCode.OpenAlternateAccount)

                firstName = ProxyNames(1)
                mi = ProxyNames(2)
                lastName = ProxyNames(3)
            Else
                firstName = participant.Member.FirstName
                mi = participant.Member.MiddleInitial
                lastName = participant.Member.LastName
            End If
        End If

        ' The second address line is passed as an empty string, and CChar keeps only the first
        ' character of the language preference code.
        mEbtHouseholdAccount.LoadFromSpirit(participant.Member.HouseholdId, _
                                            actionCode, _
                                            participant.Household.Telephone1, _
                                            firstName, _
                                            mi, _
                                            lastName, _
                                            participant.Household.MailAddress, _
                                            String.Empty, _
                                            participant.Household.MailCity, _
                                            participant.Household.MailState, _
                                            participant.Household.MailZip, _
                                            participant.Member.DateOfBirth, _
                                            participant.Member.ClinicID, _
                                            CChar(participant.Household.LanguagePreferenceCode))
    End Sub


    ''' <summary>
    ''' Launches the income calculator, but only for staff with View permission on the income
    ''' calculation worksheet; anyone else gets a message. The calculator receives a new income
    ''' contact from the service, plus the household, member and participant objects. When the
    ''' control is not view-only, it also gets the CGS flag and the certification start date.
    ''' </summary>
    Private Sub btnIncomeCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIncomeCalculator.Click

        Me.Cursor = Cursors.WaitCursor
        Dim Inc As New IncomeContact
        Dim oincomecalculator As New frmIncomeCalculator
        Dim oResourceManager As New ResourceManager
        Try

            Logger.Write("start IC")

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, FeatureTypeEnum.IncomeCalculationWorksheet) Then

                'Launch IC

                Inc = Instance.ParticipantServicesAgent().CreateIncomeContact(mParticipant.StateWicID)

                ' The income contact is created by the service for this StateWicID each time the
                ' button is clicked, so a fresh contact backs every calculator session.
                oincomecalculator.CurrentIncomeContact = Inc


                oincomecalculator.Household = mParticipant.Household
                oincomecalculator.Member = mParticipant.Member

                oincomecalculator.Participant = mParticipant

                If IsViewOnly = False Then
                    oincomecalculator.IsInvokedFromCGS = True
                    oincomecalculator.CertStartDate = mParticipant.Certification.StartDate
                End If

                If oincomecalculator.ShowDialog = DialogResult.OK Then
                    ' The label shows the calculator's total-per-month label text exactly as
                    ' displayed, trimmed.
                    Me.lblAnnualIncomeValue.Text = oincomecalculator.lblTotalAmountPerMonthVal.Text.Trim
                    IsIncomeChanged = oincomecalculator.IsIncomeChanged
                    ' The calculator's household object replaces mParticipant's, so income edits
                    ' made in the dialog become part of the participant held by this control.
                    mParticipant.Household = oincomecalculator.Household

                    Dim ocerthistory As New CertHistoryManager
                    ' A certification history step is recorded after every OK, including in
                    ' view-only mode.
                    ocerthistory.UpdateCertHistory(mparticipant, CertStepType.IncomeContact, CertificationStepTypeEnum.IncomeCalculator, True)

                    If Not IsViewOnly Then
                        If Not mParticipant.Certification Is Nothing And oincomecalculator.MarkedApplicantIneligible = True Then
                            ' Refresh the participant and mark them as income ineligible
                            mParticipant = Instance.ParticipantServicesAgent().GetParticipant(mParticipant.Member.StateWicId)
                            mParticipant.Certification.IneligibleReasonCode = CertIneligibleReasonEnum.Income
                            mParticipant.Certification.IneligibleDate = Today
                        Else
                            ' When the calculator did not mark the applicant ineligible, any
                            ' earlier ineligible date and reason are cleared.
                            mParticipant.Certification.IneligibleDate = Nothing
                            mParticipant.Certification.IneligibleReasonCode = ""
                        End If
                    End If
                End If

            Else
                MsgBox(oResourceManager.GetString(5097).Replace("<function>", "Income"), MsgBoxStyle.Exclamation, Me.ParentForm.Text)
            End If

        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            ' The calculator form is disposed on every path, including the permission-denied path
            ' where it was never shown.
            oincomecalculator.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' On leaving the ZIP field, a change of at least five raw digits triggers OnZipCodeChange, and
    ''' an exactly five-digit ZIP is then padded to nine digits.
    ''' </summary>
    Private Sub umeMailZip_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeMailZip.Leave
        Me.Cursor = Cursors.WaitCursor
        Try
            If mParticipant.Household IsNot Nothing Then

                If umeMailZip.GetText(MaskMode.Raw).Length >= 5 Then

                    ' The comparison uses the raw text before padding, so the household's stored
                    ' MailZip is compared against what the user actually typed.
                    If mParticipant.Household.MailZip <> umeMailZip.GetText(MaskMode.Raw).Trim Then
                        OnZipCodeChange()
                    End If
                End If

                ' Five raw digits get "0000" appended; for example, typing 12345 leaves the field
                ' holding 123450000. Any other length is left untouched.
                If umeMailZip.GetText(MaskMode.Raw).Length = 5 Then
                    Dim sb As StringBuilder
                    sb = New StringBuilder
                    With sb
                        .Append(umeMailZip.GetText(MaskMode.Raw))
                        .Append("0000")
                    End With
                    Me.umeMailZip.Text = sb.ToString
                    sb = Nothing
                End If
            End If
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The two radio buttons are kept mutually exclusive here. Choosing Yes clears and disables the
    ''' reason-not-present combo.
    ''' </summary>
    Private Sub radYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radYes.Click
        If radYes.Checked Then
            radNo.Checked = False
            ucboReasonNotPresent.Value = Nothing
            ucboReasonNotPresent.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Choosing No re-enables the reason combo but restores no earlier value, since Yes cleared it.
    ''' </summary>
    Private Sub radNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radNo.Click
        If radNo.Checked Then
            radYes.Checked = False
            ucboReasonNotPresent.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Maps sub-tab index 0, 1 or 2 to its loader; any other index does nothing. It does not run
    ''' the InitDemo routines, so a caller relies on them having run already.
    ''' </summary>
    Public Sub LoadSubTab(ByVal tabindex As Integer)

        If tabindex = 0 Then
            LoadDemo1()
        ElseIf tabindex = 1 Then
            LoadDemo2()

        ElseIf tabindex = 2 Then
            LoadDemo3()

        End If
    End Sub
    ''' <summary>
    ''' Shows a wait cursor on the parent form while the tabs are activated, then has the parent
    ''' form redraw its halo.
    ''' </summary>
    Private Sub utcDemographics_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles utcDemographics.SelectedTabChanged

        Me.ParentForm.Cursor = Cursors.WaitCursor
        ActivateSelectedTab()
        Me.ParentForm.Cursor = Cursors.Default
        CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).ReDrawHalo()

    End Sub

    ''' <summary>
    ''' Runs only when the control has no Site, which keeps it from running in the designer. Each
    ''' sub-tab's Init runs only while its flag is false, but all three Load routines run on every
    ''' tab change, whichever tab was picked.
    ''' </summary>
    Private Sub ActivateSelectedTab()
        If Me.Site Is Nothing Then
            If mInitDemo1 = False Then
                InitDemo1()
            End If
            LoadDemo1()
            If mInitDemo2 = False Then
                InitDemo2()

            End If
            LoadDemo2()
            If mInitDemo3 = False Then
                InitDemo3()
            End If
            LoadDemo3()

            ' The help keyword depends on the selected tab's caption and on whether the member was
            ' invoked by CGS. A caption other than the three tested here leaves the previous
            ' keyword in place.
            Me.HelpProvider1.SetHelpNavigator(Me.ParentForm, HelpNavigator.TopicId)
            If utcDemographics.SelectedTab.Text = "Demographics" Then

                If mParticipant.Member.InvokedByCGS Then
                    Me.HelpProvider1.SetHelpKeyword(Me.ParentForm, "6303")
                Else
                    Me.HelpProvider1.SetHelpKeyword(Me.ParentForm, "6300")
                End If

            ElseIf utcDemographics.SelectedTab.Text = "AdditionalInfo1" Then
                If mParticipant.Member.InvokedByCGS Then
                    Me.HelpProvider1.SetHelpKeyword(Me.ParentForm, "6304")
                Else
                    Me.HelpProvider1.SetHelpKeyword(Me.ParentForm, "6301")
                End If

            ElseIf utcDemographics.SelectedTab.Text = "AdditionalInfo2" Then
                If mParticipant.Member.InvokedByCGS Then
                    Me.HelpProvider1.SetHelpKeyword(Me.ParentForm, "6305")
                Else
                    Me.HelpProvider1.SetHelpKeyword(Me.ParentForm, "6302")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filters keystrokes in the nighttime location box. Backspace, space, '#', apostrophe, the
    ''' range '-' through '9' and capital letters are passed through normally. Lower-case letters
    ''' are suppressed and inserted in upper case by hand. Every other character is suppressed and
    ''' dropped.
    ''' </summary>
    Private Sub cboFixedNighttimeLocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFixedNighttimeLocation.KeyPress
        Try
            Dim keyascii As Integer
            Dim addCharacter As Boolean
            Dim bLetter As Boolean
            Dim nPosition As Integer

            keyascii = Asc(e.KeyChar)
            Select Case keyascii
                Case 8 'backspace
                    addCharacter = False
                Case 32 'space
                    addCharacter = False
                Case 35 '#
                    addCharacter = False
                Case 39
                    addCharacter = False
                Case 45 To 57
                    addCharacter = False
                Case 65 To 90 'all capital A-Z
                    addCharacter = False
                Case 97 To 122 ' all small a - z
                    addCharacter = True
                    bLetter = True
                Case Else
                    addCharacter = True
            End Select

            ' Handled set to True stops the combo from inserting the character itself, so the
            ' lower-case letters are added only by the code below.
            e.Handled = addCharacter

            If bLetter Then
                ' When a list item is selected, the selected text is cleared first, so typing
                ' starts from the unselected part of the text.
                If Me.cboFixedNighttimeLocation.SelectedValue IsNot Nothing Then
                    Me.cboFixedNighttimeLocation.SelectedText = String.Empty
                End If

                nPosition = cboFixedNighttimeLocation.SelectionStart
                ' A highlighted range is replaced by the single upper-cased letter and the caret
                ' is placed after it. For example, with "ABC" and "B" selected, typing "x" gives
                ' "AXC".
                If cboFixedNighttimeLocation.SelectionLength > 0 Then
                    cboFixedNighttimeLocation.Text = cboFixedNighttimeLocation.Text.Remove(nPosition, cboFixedNighttimeLocation.SelectionLength).Insert(nPosition, e.KeyChar.ToString.ToUpper)
                    cboFixedNighttimeLocation.SelectionStart = nPosition + 1
                Else
                    cboFixedNighttimeLocation.Text = cboFixedNighttimeLocation.Text.Insert(nPosition, e.KeyChar.ToString.ToUpper)
                    If cboFixedNighttimeLocation.SelectionStart < cboFixedNighttimeLocation.Text.Length Then
                        cboFixedNighttimeLocation.SelectionStart = nPosition + 1
                    Else
                        cboFixedNighttimeLocation.SelectionStart = cboFixedNighttimeLocation.Text.Length + 1
                    End If
                End If
            End If
            ' The flag is set on every keypress that reaches this point, including ones that were
            ' suppressed and added nothing.
            mFixedLocationTextEntered = True
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Only a completely empty raw value triggers the prefill, so a partly entered number is never
    ''' overwritten on focus.
    ''' </summary>
    Private Sub umeTelephone1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone1.GotFocus
        Me.Cursor = Cursors.WaitCursor
        Try
            ' If there's no input into the telephone area, then pre-populate the field with the clinic area code
            '  and select the text to be deleted or the area code gets automatically deleted with the delete
            '  of the next backspace
            If CStr(umeTelephone1.GetText(MaskMode.Raw)) = "" Then
                umeTelephone1.Text = mAreaCode
                umeTelephone1.Select(mAreaCode.Length + 1, CStr(umeTelephone1.Text).Length - mAreaCode.Length)
            End If
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same prefill behaviour as the first telephone field, using the same mAreaCode.
    ''' </summary>
    Private Sub umeTelephone2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone2.GotFocus
        Me.Cursor = Cursors.WaitCursor
        Try
            ' If there's no input into the telephone area, then pre-populate the field with the clinic area code
            '  and select the text to be deleted or the area code gets automatically deleted with the delete
            '  of the next backspace
            If CStr(umeTelephone2.GetText(MaskMode.Raw)) = "" Then
                umeTelephone2.Text = mAreaCode
                umeTelephone2.Select(mAreaCode.Length + 1, CStr(umeTelephone2.Text).Length - mAreaCode.Length)
            End If
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Any value with fewer than ten raw digits is cleared on leaving. For example, a field holding
    ''' only the prefilled three-digit area code is emptied rather than saved as a partial number.
    ''' </summary>
    Private Sub umeTelephone1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone1.LostFocus
        Me.Cursor = Cursors.WaitCursor
        Try
            ' If no area code or numeric characters are entered into the telephone field, set the field
            '  to null numeric value
            If CStr(umeTelephone1.Text) = "" Or CStr(umeTelephone1.GetText(MaskMode.Raw)).Length < 10 Then
                umeTelephone1.Text = String.Empty
            End If
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same ten-digit rule to the second telephone field.
    ''' </summary>
    Private Sub umeTelephone2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone2.LostFocus
        Me.Cursor = Cursors.WaitCursor
        Try
            ' If no area code or numeric characters are entered into the telephone field, set the field
            '  to null numeric value
            If CStr(umeTelephone2.Text) = "" Or CStr(umeTelephone2.GetText(MaskMode.Raw)).Length < 10 Then
                umeTelephone2.Text = String.Empty
            End If
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
