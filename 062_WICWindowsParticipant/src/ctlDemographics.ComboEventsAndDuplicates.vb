' Event handlers and helpers for the participant demographics control: they check the SSN entry,
' set the WIC status from the date of birth, copy dropdown choices into the participant's
' household record, format the dropdowns, and draw the clinic and provider lists with tooltips for
' long names. They also load the household's EBT cardholder accounts, open the initial contact
' dialog, list confirmed duplicate participants, and report whether a field is required for a WIC
' category. Most handlers read or write the shared mParticipant object, so it and its Household
' must be loaded before these events fire. The duplicates grid's fifth column carries the launch
' arguments that the view button passes to a separate ParticipantFolder.exe process. Most errors
' go to the parent form's HandleException, which needs ParentForm to be the library's Form type.
Option Explicit On 

Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Common
Imports Wic.Common.Utilities
Imports Wic.Participant
Imports Wic.Utilities
Imports Wic.LocalCache
Imports Wic.Windows.Common
Imports Wic.Shared
Imports Wic.Shared.Security
Imports Wic.Security
Imports Wic.ServiceAgents
Imports Wic.Windows.Common.HaloSafe

Partial Public Class ctlDemographics
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

#Region "Support Methods"
    '****************************************************************
    ' Procedure:    umeSocialSecurityNumber_LostFocus
    ' Description:  Force masked edit box, with SSN in it to clear if invalid entry 
    '				is made
    '****************************************************************
    Private Sub umeSocialSecurityNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The wait cursor is set before the work and restored in Finally, so it comes back even
        ' when HandleException runs.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Raw mode returns only the characters typed into the mask, without literals or prompt
            ' characters. A partial entry such as five digits gives a raw length of 5 and is
            ' wiped, so the field holds either all nine digits or nothing.
            If umeSocialSecurityNumber.Text = "" or umeSocialSecurityNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9 Then
                umeSocialSecurityNumber.Text = String.Empty
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '****************************************************************
    ' Procedure:    umeSocialSecurityNumber_Leave
    ' Description:  Ensure SSN is valid on exit
    '****************************************************************
    Private Sub umeSocialSecurityNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The check runs only when a household is loaded. A blank field has a raw length of 0,
            ' so an empty SSN raises the same message as an incomplete one.
            If Not mParticipant.Household Is Nothing Then
                If umeSocialSecurityNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length <> 9 Then
                    MsgBox("The entry for SSN is invalid." & Chr(13) & Chr(10) & _
                           "Please enter a complete SSN.", MsgBoxStyle.Exclamation, "Invalid SSN")
                    ' Focus is sent back to the field so the user stays on it after dismissing the
                    ' message; the invalid text itself is not changed here.
                    umeSocialSecurityNumber.Focus()
                End If
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '****************************************************************
    ' Procedure:    uccDateOfBirth_ValueChanged
    ' Description:  Change the WIC Status based on the entered date
    '               of birth, if necessary.
    '****************************************************************
    Private Sub uccDateOfBirth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccDateOfBirth.ValueChanged
        Try
            ' And, unlike AndAlso, evaluates both sides, so GetAutoWICCategory is called even when
            ' the date is DBNull. The status is changed only when the business rule allows
            ' automatic WIC categories.
            If uccDateOfBirth.Value IsNot DBNull.Value And BusinessRules.GetAutoWICCategory() = True Then
                Dim dtDOB As Date = CType(uccDateOfBirth.Value, Date)
                Dim dtCurr As Date = Date.Today
                ' DateDiff with DateInterval.DayOfYear counts whole days, not calendar years.
                ' Before the first birthday sets Infant, and from then to 1825 days sets Child.
                ' At 1826 days or more, the status is left as it is. For example, a birth date
                ' 400 days ago gives Child. A birth date in the future is before the first
                ' birthday and therefore gives Infant.
                If dtDOB.AddYears(1) > dtCurr Then
                    cboWICStatus.SelectedValue = Enums.WicStatusCode.Infant   'must be an infant
                ElseIf DateDiff(DateInterval.DayOfYear, dtDOB, dtCurr) >= 365 And DateDiff(DateInterval.DayOfYear, dtDOB, dtCurr) < 1826 Then
                    cboWICStatus.SelectedValue = Enums.WicStatusCode.Child 'must be a child
                End If
            End If

        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub
    '****************************************************************
    ' Procedure:    HideSSN
    ' Description:  Toggles the visibility of the SSN field and label.  This
    ' 					will be done based on the data being viewed by help desk
    '****************************************************************
    Private Sub HideSSN(ByVal hideSSN As Boolean)
        Try
            lblSocialSecurityNumber.Visible = hideSSN
            umeSocialSecurityNumber.Visible = hideSSN
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.Text)
        End Try
    End Sub

    '****************************************************************
    ' Procedure:    LoadEBTHouseholdAccount
    ' Description:  Obtains EBT Household Account information if it exists
    '				from the Participant Data Wizard web service and stores
    '				in the Local Cache.
    '****************************************************************
    Public Function LoadEBTHouseholdAccount() As EBTHouseholdAccount

        ' Each cardholder ID is handled in its own block, and a blank or missing ID skips that
        ' block. No exception is caught here, so errors from the household, the service agent or
        ' the EBT load reach the caller.
        If Not mParticipant.Household.EbtPrimaryCardholderID Is Nothing AndAlso mParticipant.Household.EbtPrimaryCardholderID.Trim.Length > 0 Then
            'Primary Cardholder Exist
            If InStr(mParticipant.Household.EbtPrimaryCardholderID, mParticipant.StateWicId) > 0  OrElse mParticipant.Household.EbtPrimaryCardholderID.Contains("_")  Then
                ' A fresh account object is created only in the primary cardholder path. Later EBT
                ' loads, including the alternate cardholder's, fill this same object.
                mEbtHouseholdAccount = New EBTHouseholdAccount(New dsEBTHouseholdAccount, System.Environment.MachineName)
                'load the Primary Cardholder EBT Account
                LoadEbtFromSpirit(mParticipant, EBTHouseholdAccountActionCode.PrimaryCardholder)
                ' The underscore test is checked first, so an ID that has an underscore counts as
                ' a household member even when it also contains the StateWicId.
                If InStr(mParticipant.Household.EbtPrimaryCardholderID, "_") > 0  Then
                    'Household Member
                    mEbtHouseholdAccountPrimaryCardholderOwner = EBTHouseholdAccountCardholderOwner.HouseholdMember
                Else
                    'Local Participant
                    mEbtHouseholdAccountPrimaryCardholderOwner = EBTHouseholdAccountCardholderOwner.LocalParticipant
                End If
            Else
                'Get the participant.
                Dim EbtPrimaryCardholder As WIC.Participant.Participant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(mParticipant.Household.EbtPrimaryCardholderID)
                'load the Primary Cardholder EBT Account
                mEbtHouseholdAccount = New EBTHouseholdAccount(New dsEBTHouseholdAccount, System.Environment.MachineName)
                ' The account is loaded from the fetched primary cardholder's record, not from the
                ' participant shown on this control.
                LoadEbtFromSpirit(EbtPrimaryCardholder, EBTHouseholdAccountActionCode.PrimaryCardholder)
                'remote participant
                mEbtHouseholdAccountPrimaryCardholderOwner = EBTHouseholdAccountCardholderOwner.RemoteParticipant
            End If
        End If

        ' This block creates no account object. It loads into the one the primary block made, or
        ' into whatever mEbtHouseholdAccount already held when there is no primary ID, so the
        ' primary block must run first.
        If Not mParticipant.Household.EbtAlternateCardholderID Is Nothing AndAlso mParticipant.Household.EbtAlternateCardholderID.Trim.Length > 0 Then
            'Alternate Cardholder Exist
            If InStr(mParticipant.Household.EbtAlternateCardholderID, mParticipant.StateWicId) > 0 OrElse mParticipant.Household.EbtAlternateCardholderID.Contains("_") Then
                'load the Alternate Cardholder EBT Account
                LoadEbtFromSpirit(mParticipant, EBTHouseholdAccountActionCode.AlternateCardholder)
                ' The owner is chosen with the same underscore rule as the primary cardholder and
                ' is stored in its own field.
                If InStr(mParticipant.Household.EbtAlternateCardholderID, "_") > 0 Then
                    'Household Member
                    mEbtHouseholdAccountAlternateCardholderOwner = EBTHouseholdAccountCardholderOwner.HouseholdMember
                Else
                    'Local Participant
                    mEbtHouseholdAccountAlternateCardholderOwner = EBTHouseholdAccountCardholderOwner.LocalParticipant
                End If
            Else
                'Get the participant.
                Dim EbtAlternateCardholder As WIC.Participant.Participant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(mParticipant.Household.EbtAlternateCardholderID)
                'load the Alternate Cardholder EBT Account
                LoadEbtFromSpirit(EbtAlternateCardholder, EBTHouseholdAccountActionCode.AlternateCardholder)
                'remote participant
                mEbtHouseholdAccountAlternateCardholderOwner = EBTHouseholdAccountCardholderOwner.RemoteParticipant
            End If
        End If

        ' The return value is the shared field, which stays unchanged when neither cardholder ID
        ' is set.
        Return mEbtHouseholdAccount
    End Function
    '****************************************************************
    ' Procedure:    ucboResidencyProof_RowSelected
    ' Description:  Row selected from Residency Proof dropdown.
    '****************************************************************
    Private Sub ucboResidencyProof_RowSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles ucboResidencyProof.RowSelected
        ' A value of -1 records that no residency proof row is chosen; otherwise the index is the
        ' row's position in the dropdown list.
        If ucboResidencyProof.SelectedRow Is Nothing Then
            mResidencyProofSelectedIndex = -1
        Else
            mResidencyProofSelectedIndex = ucboResidencyProof.SelectedRow.Index
        End If
    End Sub

    '****************************************************************
    ' Procedure:    ucboIDProof_RowSelected
    ' Description:  Row selected from Id Proof dropdown.
    '****************************************************************
    Private Sub ucboIDProof_RowSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles ucboIDProof.RowSelected
        ' The ID proof selection index follows the same rule, with -1 for no row.
        If ucboIDProof.SelectedRow Is Nothing Then
            mIdProofSelectedIndex = -1
        Else
            mIdProofSelectedIndex = ucboIDProof.SelectedRow.Index
        End If
    End Sub

    '****************************************************************
    ' Procedure:    ucboEducationLevel_RowSelected
    ' Description:  Row selected from Education Level dropdown.
    '****************************************************************
    Private Sub ucboEducationLevel_RowSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles ucboEducationLevel.RowSelected
        If ucboEducationLevel.SelectedRow Is Nothing Then
            ' Clearing the selection clears the household value, so the household never keeps a
            ' stale education level.
            mParticipant.Household.AuthRepEducationLevel = Nothing
        Else
            ' The combo's Value, not its display text, is stored on the household.
            mParticipant.Household.AuthRepEducationLevel = CType(ucboEducationLevel.Value, String)
        End If
    End Sub


    '****************************************************************
    ' Procedure:    ucboMaritalStatus_RowSelected
    ' Description:  Row selected from Marital Status dropdown.
    '****************************************************************
    Private Sub ucboMaritalStatus_RowSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles ucboMaritalStatus.RowSelected
        If ucboMaritalStatus.SelectedRow Is Nothing Then
            ' Marital status follows the same pattern: Nothing when no row is chosen, otherwise
            ' the combo's Value.
            mParticipant.Household.AuthRepMaritalStatus = Nothing
        Else
            mParticipant.Household.AuthRepMaritalStatus = CType(ucboMaritalStatus.Value, String)
        End If
    End Sub

#End Region

    Private Sub uccDateOfBirth_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccDateOfBirth.BeforeDropDown
        ' The parent form's halo is redrawn before the calendar drops down.
        CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).ReDrawHalo()
    End Sub

    Private Sub ctlDemographics_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TabIndexChanged

    End Sub

    '****************************************************************
    ' Procedure:    txtMedicaidID_KeyPress
    ' Description:  Causes txtMedicaidID control to accept all alphanumeric characters
    '****************************************************************
    Private Sub txtMedicaidID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMedicaidID.KeyPress
        ' Setting Handled to True swallows the keystroke, so a character is typed only when
        ' IsAlphanumericId accepts its character code.
        e.Handled = Not IsAlphanumericId(AscW(e.KeyChar))
    End Sub

    Private Sub lblAnnualIncomeValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAnnualIncomeValue.Click

    End Sub

#Region "New UI Code"
    '****************************************************************
    ' Procedure:    ucboRegisterToVote_InitializeLayout
    ' Description:  Initialize Register To Vote dropdown.
    '****************************************************************
    Private Sub ucboRegisterToVote_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        ' The same formatting as the shared InitializeLayout handler below, applied directly to
        ' the Register To Vote combo.
        Try
            With ucboRegisterToVote.DisplayLayout
                ' The dropdown gets autofit columns, no caption and a solid outer border.
                .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                .CaptionVisible = Infragistics.Win.DefaultableBoolean.False
                .BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            End With

            With e.Layout.Bands(0)
                ' Only the description column is forced visible, and the column and group headers
                ' are hidden, so the list reads as plain text rows.
                .Columns(DescCol).Hidden = False
                .ColHeadersVisible = False
                .GroupHeadersVisible = False

                'Row setup
                'We need to setup the override at the band level - we are visually 
                ' altering the band/rows and not the grid display layout.
                With .Override
                    'we do not want any borders
                    .BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
                    .BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
                    .BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
                    ' Rows are fixed at 15 pixels, both as the minimum and the default height.
                    .MinRowHeight = 15
                    .DefaultRowHeight = 15
                End With

            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '****************************************************************
    ' Procedure:    InitializeLayout
    ' Description:  Initialize dropdowns with the default grid formatting.
    '****************************************************************
    Private Sub InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles _
        ucboHowHeardWic.InitializeLayout, _
        ucboDisability.InitializeLayout, _
        ucboMedicalHomeType.InitializeLayout, _
        ucboInsuranceType.InitializeLayout, _
        ucboCorrespondencePreference.InitializeLayout, _
        ucboLanguage2.InitializeLayout, _
        ucboLanguage1.InitializeLayout, _
        ucboEducationLevel.InitializeLayout, _
        ucboMaritalStatus.InitializeLayout, _
        ucboGender.InitializeLayout, _
        ucboResidencyProof.InitializeLayout, _
        ucboIDProof.InitializeLayout, _
        ucboReasonNotPresent.InitializeLayout, _
        ucboRelationshipRepresentative.InitializeLayout, _
        ucboRelationshipAltRepresentative1.InitializeLayout, _
        ucboRelationshipAltRepresentative2.InitializeLayout, _
        ucboRegisterToVote.InitializeLayout
        ' One handler formats all 17 combos listed above. The sender is cast to UltraCombo, so
        ' this handler can only be attached to UltraCombo controls.
        Dim drop As Infragistics.Win.UltraWinGrid.UltraCombo = Nothing
        Dim band As Infragistics.Win.UltraWinGrid.UltraGridOverride = Nothing
        Try
            ' The grid-wide settings go on the sending combo's DisplayLayout.
            drop = CType(sender, Infragistics.Win.UltraWinGrid.UltraCombo)
            With drop.DisplayLayout
                .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                .CaptionVisible = Infragistics.Win.DefaultableBoolean.False
                .BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
            End With
            ' The band settings go on the first band of the layout being initialized.
            With e.Layout.Bands(0)
                .Columns(DescCol).Hidden = False
                .ColHeadersVisible = False
                .GroupHeadersVisible = False

                'Row setup
                'We need to setup the override at the band level - we are visually 
                ' altering the band/rows and not the grid display layout.
                band = .Override
            End With
            ' The borderless, 15-pixel row settings are applied through the band's Override, so
            ' they affect the rows and not the whole grid.
            With band
                'we do not want any borders
                .BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
                .BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
                .BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
                .MinRowHeight = 15
                .DefaultRowHeight = 15
            End With
        Catch ex As Exception
            Throw ex
        Finally
            ' Finally only drops the local references; the layout objects belong to the combo and
            ' are not disposed.
            If band Is Nothing = False Then band = Nothing
            If Not drop Is Nothing Then drop = Nothing
        End Try
    End Sub
#End Region

#Region "Clinic Certification methods"

    Private Sub cboFixedNighttimeLocation_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFixedNighttimeLocation.SelectionChangeCommitted
        ' Committing a choice from the list clears the flag that marks the fixed nighttime
        ' location as typed text.
        mFixedLocationTextEntered = False
    End Sub

#Region "Medical Clinic Methods"

    Private Sub ucboMedicalClinic_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles _
        ucboMedicalClinic.DrawItem
        ' An index of -1 means there is no list item to draw, so nothing is painted.
        If e.Index = -1 Then Return
        ' GetItemText gives the same text the combo would show for a data-bound item, and it is
        ' drawn by hand inside the item bounds.
        Dim txt As String = ucboMedicalClinic.GetItemText(ucboMedicalClinic.Items(e.Index))
        e.DrawBackground()
        Using br As New SolidBrush(e.ForeColor)
            e.Graphics.DrawString(txt, e.Font, br, e.Bounds)
        End Using
        ' The tooltip is shown only for the highlighted item while the list is open, and only when
        ' the text is wider than the combo's client area. It appears 20 pixels right of and below
        ' the item, and it is hidden whenever a non-selected item is drawn.
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            Dim sz As Size = TextRenderer.MeasureText(txt, ucboMedicalClinic.Font)
            If sz.Width > ucboMedicalClinic.ClientSize.Width AndAlso ucboMedicalClinic.DroppedDown Then
                ToolTip1.Show(txt, ucboMedicalClinic, e.Bounds.Left + 20, e.Bounds.Bottom+20)
            End If
        Else
            ToolTip1.Hide(ucboMedicalClinic)
        End If
        e.DrawFocusRectangle()
    End Sub

    Private Sub ucboMedicalClinic_DropDownClosed(sender As Object, e As System.EventArgs) Handles ucboMedicalClinic.DropDownClosed
        ' Closing the list hides the tooltip so it does not stay on screen after the dropdown is
        ' gone.
        ToolTip1.Hide(ucboMedicalClinic)
    End Sub

    Private Sub ucboMedicalClinic_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles ucboMedicalClinic.SelectionChangeCommitted
        ' A committed selection also hides the tooltip, because the item that showed it is no
        ' longer being hovered in an open list.
        ToolTip1.Hide(ucboMedicalClinic)
    End Sub
#End Region

#Region "Medical Provider Methods"
    Private Sub ucboMedicalProvider_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles _
        ucboMedicalProvider.DrawItem
        ' This is the same owner-draw logic as the medical clinic list, applied to the provider
        ' combo.
        If e.Index = -1 Then Return
        Dim txt As String = ucboMedicalProvider.GetItemText(ucboMedicalProvider.Items(e.Index))
        e.DrawBackground()
        Using br As New SolidBrush(e.ForeColor)
            e.Graphics.DrawString(txt, e.Font, br, e.Bounds)
        End Using
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            Dim sz As Size = TextRenderer.MeasureText(txt, ucboMedicalProvider.Font)
            ' The full provider name appears in a tooltip only when it is too wide for the combo
            ' and the list is dropped down.
            If sz.Width > ucboMedicalProvider.ClientSize.Width AndAlso ucboMedicalProvider.DroppedDown Then
                ToolTip1.Show(txt, ucboMedicalProvider, e.Bounds.Left + 20, e.Bounds.Bottom + 20)
            End If
        Else
            ToolTip1.Hide(ucboMedicalProvider)
        End If
        e.DrawFocusRectangle()
    End Sub

    Private Sub ucboMedicalProvider_DropDownClosed(sender As Object, e As System.EventArgs) Handles ucboMedicalProvider.DropDownClosed
        ' The provider tooltip is hidden on close, as with the clinic list.
        ToolTip1.Hide(ucboMedicalProvider)
    End Sub

    Private Sub ucboMedicalProvider_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles ucboMedicalProvider.SelectionChangeCommitted
        ' The provider tooltip is hidden on commit, as with the clinic list.
        ToolTip1.Hide(ucboMedicalProvider)
    End Sub

#End Region

#End Region

#Region "Additional Representative Methods"

    Private Sub ucboRelationshipRepresentative_RowSelected(sender As Object, e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles ucboRelationshipRepresentative.RowSelected
        ' Each relationship combo writes to its own household field; GetRelationship returns an
        ' empty string when no row is selected.
        mParticipant.Household.AuthRepRelationship = GetRelationship(CType(sender, UltraCombo))
    End Sub
    Private Sub ucboRelationshipAltRepresentative1_RowSelected(sender As Object, e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles ucboRelationshipAltRepresentative1.RowSelected
        mParticipant.Household.AltRep1Relationship = GetRelationship(CType(sender, UltraCombo))
    End Sub
    Private Sub ucboRelationshipAltRepresentative2_RowSelected(sender As Object, e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles ucboRelationshipAltRepresentative2.RowSelected
        mParticipant.Household.AltRep2Relationship = GetRelationship(CType(sender, UltraCombo))
    End Sub

#End Region

#Region "Initial Contact methods"
    '****************************************************************
    ' Procedure:    btnInitialContact_Click
    ' Description:  Load the Initial Contact Form
    '****************************************************************
    Private Sub btnInitialContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInitialContact.Click

        ' The dialog is created before the Try so that Finally can always dispose it.
        Dim initialContactForm As New frmInitialContact

        Try
            Dim participantInitialContacts As InitialContacts = New InitialContacts
            ' Initial contacts are fetched by the current member's StateWicId, and the first item,
            ' when there is one, is preloaded into the dialog.
            participantInitialContacts = ServiceAgents.Instance.ParticipantServicesAgent.GetInitialContacts(mParticipant.Member.StateWicId)

            'Get latest Initial Contact, if any
            If Not participantInitialContacts Is Nothing Then
                If CType(participantInitialContacts, ArrayList).Count > 0 Then
                    mInitialContact = participantInitialContacts.Item(0)
                    initialContactForm.CurrentInitialContact = mInitialContact
                End If
            End If

            'Call Form To Score
            If mParticipant.Member.InvokedByCGS = True Then
                'CGS Call
                If (Not mParticipant.Certification Is Nothing AndAlso _
                    mParticipant.Certification.PostpartumId <> 0 AndAlso _
                    mParticipant.Certification.PregnancyId = 0 AndAlso _
                    mParticipant.Certification.EffectiveDate = Nothing) Or _
                    mParticipant.Member.WicStatusCode = "P" Or _
                    mParticipant.Member.CertificationId = 0 Then

                    ' When the form is called from CGS, a date is required in three cases: the
                    ' certification has a postpartum ID, no pregnancy ID and no effective date;
                    ' the status code is "P"; or the member has no certification ID. For example,
                    ' a member with CertificationId 0 always requires the date.
                    initialContactForm.IsDateRequired = True
                End If
            Else
                'WMBSManager Call
                initialContactForm.CallingForm = 1
            End If

            'Set properties for toher user controls
            initialContactForm.StateWICID = mParticipant.Member.StateWicId
            initialContactForm.LastName = mParticipant.Member.LastName
            initialContactForm.FirstName = mParticipant.Member.FirstName
            initialContactForm.MiddleName = mParticipant.Member.MiddleInitial
            initialContactForm.WicStatus = mParticipant.Member.WicStatusCode

            ' Full access is granted only when the current staff member has full WIC permission
            ' for the Initial Contact feature.
            initialContactForm.UserHasFullPermission = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.FullWicPermission, FeatureTypeEnum.InitialContact)

            ' The dialog's contact is kept only when it closes with OK; on cancel, mInitialContact
            ' keeps the preloaded contact, or its earlier value if none was found.
            If initialContactForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                mInitialContact = initialContactForm.CurrentInitialContact
            End If

        Catch ex As Exception
            Throw ex
        Finally
            initialContactForm.Dispose()
        End Try
    End Sub

#End Region

#Region "Duplicate Participants"

    Private Function GetRelationship(ByRef comboBox As UltraCombo) As String
        ' IIf evaluates both branches, so comboBox.Value is read even when no row is selected; the
        ' result is then an empty string.
        Return CType(IIf(comboBox.SelectedRow Is Nothing, String.Empty, comboBox.Value), String)
    End Function

    Private Sub LoadDuplicates()
        Dim potentialDupes As dsuspGetPotentialDupliateParticipants
        potentialDupes = ServiceAgents.Instance.ParticipantServicesAgent.GetDuplicateParticipantsByStateWicID(mParticipant.Member.StateWicId)
        ' The grid is emptied first, so each call replaces the list rather than adding to it.
        dgDupes.Rows.Clear()
        For Each dr As dsuspGetPotentialDupliateParticipants.uspGetPotentialDupliateParticipantsRow In potentialDupes.uspGetPotentialDupliateParticipants.Rows
            ' A row is listed only when its first ID is the current participant and IsDuplicate is
            ' exactly "Y". The null check comes first, because reading a null IsDuplicate column
            ' would throw.
            If dr.StateWICID1 = mParticipant.Member.StateWicId AndAlso Not dr.IsIsDuplicateNull AndAlso dr.IsDuplicate = "Y" Then
                Dim DupeRow() As String = {dr.StateWICID2, dr.DisplayName2, _
                                             dr.MODIFYUSERID, Format(dr.MODIFYDTTM, "MM/dd/yyyy h:mm tt"), dr.StateWICID2 & " " & dr.CAgencyID & " " & dr.CServiceSiteID}
                dgDupes.Rows.Add(DupeRow)
            End If
        Next
    End Sub

    Private Sub btnViewDupe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDupe.Click
        Try
            If dgDupes.SelectedRows.Count > 0 Then
                ' Cells(4) is the joined ID, agency and site column built in LoadDuplicates.
                ' Appending " READONLY" makes the arguments "ID agency site READONLY", and the
                ' application mode is added after that.
                DisplayParticipantFolderWindow(dgDupes.SelectedRows(0).Cells(4).Value.ToString + " READONLY")
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    Private Sub DisplayParticipantFolderWindow(ByVal Args As String)

        Dim mRm As New Wic.Common.ResourceManager
        Dim p As Process = Nothing
        Dim AppMode As String = String.Empty

        ' The mode text is the last argument passed to the folder process. A mode other than these
        ' three leaves it empty, and the argument string then ends in a trailing space.
        If WIC.Common.Utilities.ApplicationMode = ApplicationModeType.CAS Then
            AppMode = "CAS"
        ElseIf WIC.Common.Utilities.ApplicationMode = ApplicationModeType.State Then
            AppMode = "STATE"
        ElseIf WIC.Common.Utilities.ApplicationMode = ApplicationModeType.Clinic Then
            AppMode = "CLINIC"
        End If

        p = New Process
        Args = Args + " " + AppMode
        With p
            ' ParticipantFolder.exe is looked for in the directory of the executing assembly.
            .StartInfo.FileName = IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location), "ParticipantFolder.exe")
            .StartInfo.Arguments = Args
            .StartInfo.WindowStyle = ProcessWindowStyle.Normal
            .Start()
        End With
        ' Close frees this Process object's handle; the launched window keeps running and is not
        ' waited for.
        p.Close()
    End Sub
#End Region

#Region "Voc Status"
    Private Function IsRequired(ByVal feature As String, ByVal WicStatus As String, ByVal IsVocCertification As Boolean) As Boolean
        Dim mFilter As Filters
        Dim mRequiredField As RequiredFields
        Try
            mFilter = New Filters
            ' All three filters are joined with And: WIC category, feature name, and certification
            ' type "V" for VOC or "C" otherwise.
            mFilter.Add(New Filter("WicCategory", OperatorType.Equal, WicStatus), ComparerType.And)
            mFilter.Add(New Filter("feature", OperatorType.Equal, feature), ComparerType.And)
            If IsVocCertification Then
                mFilter.Add(New Filter("CertificationType", OperatorType.Equal, "V"), ComparerType.And)
            Else
                mFilter.Add(New Filter("CertificationType", OperatorType.Equal, "C"), ComparerType.And)
            End If

            'Added 2 Issues 51828 and 51829 FUNCTIONALITY ISSUES WITHIN VOC AND NON VOC FILTERED CERT.
            mRequiredField = CType(mRequiredFields.Search(mFilter), RequiredFields)
            ' Only the first matching entry decides, and its Required flag is compared without
            ' regard to case, so "y" also counts.
            If Not mRequiredField Is Nothing AndAlso mRequiredField.Count > 0 Then
                If mRequiredField.Item(0).Required.ToUpper = "Y" Then Return True _
                    Else Return False
            End If

        Catch ex As Exception
            ' When there is no match or an exception is handled, the function ends without Return
            ' and gives the Boolean default, False.
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Function

#End Region


    Private Sub dgDupes_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgDupes.SelectionChanged
        Try
            ' The view button is enabled whenever the grid has a current cell. The button's click
            ' handler still checks SelectedRows, so clicking with no selected row opens nothing.
            If dgDupes.CurrentCell Is Nothing Then
                btnViewDupe.Enabled = False
            Else
                btnViewDupe.Enabled = True
            End If
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

End Class
