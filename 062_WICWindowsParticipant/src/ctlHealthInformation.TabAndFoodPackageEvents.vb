' Event handlers for the health-information control's pregnancy and postpartum tabs. They
' recompute BMI when height or weight fields lose focus, switch and reset dependent fields as
' checkboxes and counts change, and keep the two household-smoking combos in step. The
' pregnancy-tab breastfeeding checkboxes are guarded by a food-prescription permission check that
' undoes the click and reports an information rule through the parent form. Tab changes set the
' help topic and raise ReadonlyTabFocus to say whether the selected tab is read-only for the
' participant's WIC status. The handlers share class state: mParticipant, mBrokenRules, Loading
' and mWicStatusCode.
#Region "Imports statements"
Imports Wic.Windows.Common.HaloSafe
Imports Infragistics.Win
Imports WIC.Common
Imports WIC.Windows.Common
Imports Wic.Windows.Common.Calendar
Imports WIC.Common.HaloeParticipant
Imports WIC.Shared.Security
Imports WIC.FinancialManagement
Imports WIC.Breastfeeding

#End Region

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

#Region "Private Members"
#End Region

#Region "Controls"
#End Region

    ''' <summary>
    ''' Signature for ReadonlyTabFocus. The Boolean argument is True when the newly selected tab
    ''' counts as read-only for the current WIC status, and False otherwise.
    ''' </summary>
    Public Delegate Sub ReadonlyTabFocusEventHandler(ByVal sender As Object, ByVal e As Boolean)

    ' <Summary>
    ' when the focus of the control moves to a readonly tab this event is raised
    ' </Summary>

#Region "Event Handlers"

    ''' <summary>
    ''' CalculateBMI runs first so that lblBMIValue holds the figure for the new height before it is
    ''' copied. Nothing is stored when there is no pregnancy record, and an empty label leaves
    ''' PrepregBMI at its previous value.
    ''' </summary>
    Private Sub umePrePregnancyHeight_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umePrePregnancyHeight.Leave
        CalculateBMI()

        If Not mParticipant.Pregnancy Is Nothing Then
            If Not lblBMIValue.Text = "" Then
                mParticipant.Pregnancy.PrepregBMI = Convert.ToDecimal(lblBMIValue.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the height handler: recompute first, then copy the label into PrepregBMI only
    ''' when a pregnancy exists and the label is not empty.
    ''' </summary>
    Private Sub umePrePregnancyWeight_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umePrePregnancyWeight.Leave
        CalculateBMI()

        If Not mParticipant.Pregnancy Is Nothing Then
            If Not lblBMIValue.Text = "" Then
                mParticipant.Pregnancy.PrepregBMI = Convert.ToDecimal(lblBMIValue.Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The date is only touched while the checkbox is enabled, so a change made while it is
    ''' disabled keeps the stored verification date. Checking it enables the date and stamps today's
    ''' date. Unchecking it disables and blanks the date.
    ''' </summary>
    Private Sub chkRequiresFoodPkg3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRequiresFoodPkg3.CheckedChanged

        If chkRequiresFoodPkg3.Enabled Then
            uccFoodPkg3Verified.Enabled = chkRequiresFoodPkg3.Checked

            If chkRequiresFoodPkg3.Checked = False Then
                uccFoodPkg3Verified.Value = ""
            Else
                uccFoodPkg3Verified.Value = Date.Today
            End If
        End If

    End Sub

    ''' <summary>
    ''' Pregnancy-tab copy of the food package 3 logic: the verified date is enabled and set to
    ''' today only while the box is checked, and nothing changes while the box is disabled.
    ''' </summary>
    Private Sub chkRequiresFoodPkg3Pregnancy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRequiresFoodPkg3Pregnancy.CheckedChanged

        If chkRequiresFoodPkg3Pregnancy.Enabled Then
            uccFoodPkg3VerifiedPregnancy.Enabled = chkRequiresFoodPkg3Pregnancy.Checked

            If chkRequiresFoodPkg3Pregnancy.Checked = False Then
                uccFoodPkg3VerifiedPregnancy.Value = ""
            Else
                uccFoodPkg3VerifiedPregnancy.Value = Date.Today
            End If
        End If

    End Sub

    ''' <summary>
    ''' Changes made during Loading skip the permission check, so saved data can populate the box
    ''' whatever the staff member's rights.
    ''' </summary>
    Private Sub chkCurrentlyBFInfantPregnancy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCurrentlyBFInfantPregnancy.CheckedChanged
        If Not Loading Then
            If chkCurrentlyBFInfantPregnancy.Enabled Then
                ' Without Update or Write on manual food prescriptions, the click is undone and
                ' reported. The handler is detached while the box is flipped back so that the
                ' revert does not re-enter this method. The thrown FormVerificationException is
                ' caught at once and only carries mBrokenRules to the parent form's
                ' HandleException. Exit Sub then skips the field updates below.
                If CanCreateFoodPrescriptions() = False Then
                    Try
                        Dim rm As New WIC.Common.ResourceManager
                        mBrokenRules.Clear()
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, mResourceManager.GetString(10715), "", CStr(chkCurrentlyBFInfantPregnancy.Tag))
                        RemoveHandler chkCurrentlyBFInfantPregnancy.CheckedChanged, AddressOf chkCurrentlyBFInfantPregnancy_CheckedChanged
                        chkCurrentlyBFInfantPregnancy.Checked = Not (chkCurrentlyBFInfantPregnancy.Checked)
                        AddHandler chkCurrentlyBFInfantPregnancy.CheckedChanged, AddressOf chkCurrentlyBFInfantPregnancy_CheckedChanged
                        chkCurrentlyBFInfantPregnancy.Focus()
                        Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                    Catch ex As Exception
                        CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
                        CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).ClearHalo()
                        Exit Sub
                    End Try

                End If

            End If
        End If

        ' The verified date stays usable while either breastfeeding box is checked, and it is
        ' reset on every change. Checking the infant box unchecks and disables the child box,
        ' which makes the two mutually exclusive. Unchecking it re-enables the child box.
        If chkCurrentlyBFInfantPregnancy.Enabled Then
            uccBFVerifiedDatePregnancy.Enabled = (chkCurrentlyBFInfantPregnancy.Checked Or chkCurrentlyBFChildPregnancy.Checked)
            cboBFAmtDuringPreg.Enabled = chkCurrentlyBFInfantPregnancy.Checked   'Note: If Currently Breast Feeding Child is Checked then AmtDuringPreg is always disabled
            uccBFVerifiedDatePregnancy.Value = DBNull.Value
            cboBFAmtDuringPreg.SelectedIndex = -1
            cboBFAmtDuringPreg.SelectedIndex = -1 '--- call twice. reason: the first time it will go as an event even though the amt is the same because currently is disabled so value of cboBFAmtDuringPreg.SelectedValue = nothing
            If chkCurrentlyBFInfantPregnancy.Checked = True Then
                chkCurrentlyBFChildPregnancy.Checked = False
                chkCurrentlyBFChildPregnancy.Enabled = False
            Else
                chkCurrentlyBFChildPregnancy.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the infant handler. During Loading the permission check is skipped. Without
    ''' permission the click is reverted with this handler detached, and the rule is shown through
    ''' the parent form before leaving early.
    ''' </summary>
    Private Sub chkCurrentlyBFChildPregnancy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCurrentlyBFChildPregnancy.CheckedChanged
        If Not Loading Then
            If chkCurrentlyBFChildPregnancy.Enabled Then
                If CanCreateFoodPrescriptions() = False Then
                    Try
                        Dim rm As New WIC.Common.ResourceManager
                        mBrokenRules.Clear()
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, mResourceManager.GetString(10715), "", CStr(chkCurrentlyBFChildPregnancy.Tag))
                        RemoveHandler chkCurrentlyBFChildPregnancy.CheckedChanged, AddressOf chkCurrentlyBFChildPregnancy_CheckedChanged
                        chkCurrentlyBFChildPregnancy.Checked = Not (chkCurrentlyBFChildPregnancy.Checked)
                        AddHandler chkCurrentlyBFChildPregnancy.CheckedChanged, AddressOf chkCurrentlyBFChildPregnancy_CheckedChanged
                        chkCurrentlyBFChildPregnancy.Focus()
                        Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                    Catch ex As Exception
                        CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
                        CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).ClearHalo()
                        Exit Sub
                    End Try

                End If
            End If
        End If

        ' Unlike the infant box, this one never enables the amount combo. It only toggles the
        ' shared verified date and locks out the infant box while checked.
        If chkCurrentlyBFChildPregnancy.Enabled Then
            uccBFVerifiedDatePregnancy.Enabled = (chkCurrentlyBFInfantPregnancy.Checked Or chkCurrentlyBFChildPregnancy.Checked)
            uccBFVerifiedDatePregnancy.Value = DBNull.Value

            If chkCurrentlyBFChildPregnancy.Checked = True Then
                chkCurrentlyBFInfantPregnancy.Checked = False
                chkCurrentlyBFInfantPregnancy.Enabled = False
            Else
                chkCurrentlyBFInfantPregnancy.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same permission test as CanCreateFoodPrescriptions, negated. mBrokenRules is cleared even
    ''' when the test passes. On failure an information rule tied to cboBreastfeedamount's Tag is
    ''' added and False is returned.
    ''' </summary>
    Private Function HasFoodPrescriptionPermissions() As Boolean
        Dim rm As New WIC.Common.ResourceManager
        mBrokenRules.Clear()
        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.ManualFoodPrescription) AndAlso Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Write, WIC.Security.FeatureTypeEnum.ManualFoodPrescription) Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Information, rm.GetString(10715), "", CStr(cboBreastfeedamount.Tag))
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns True when the current staff member has either Update or Write on
    ''' ManualFoodPrescription. It has no side effects, so the checkbox handlers use it before
    ''' building their own rule.
    ''' </summary>
    Private Function CanCreateFoodPrescriptions() As Boolean
        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.ManualFoodPrescription) OrElse WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Write, WIC.Security.FeatureTypeEnum.ManualFoodPrescription) Then
            Return True
        End If
        Return False
    End Function



    ''' <summary>
    ''' The help keyword is chosen by the selected tab's caption text, so renaming a tab caption
    ''' silently stops the match. When the participant was invoked by CGS, the keyword is set on
    ''' this control instead of the parent form. A missing participant leaves the help settings as
    ''' they were.
    ''' </summary>
    Private Sub utabHealthInformation_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles utabHealthInformation.SelectedTabChanged
        HelpProvider1.SetHelpNavigator(Me.ParentForm, HelpNavigator.TopicId)

        If Not mParticipant Is Nothing Then
            If utabHealthInformation.SelectedTab.Text = "Postpartum Info" Then
                If mParticipant.Member.InvokedByCGS Then
                    HelpProvider1.SetHelpKeyword(Me, "7003")
                Else
                    HelpProvider1.SetHelpKeyword(Me.ParentForm, "7001")
                End If
            ElseIf utabHealthInformation.SelectedTab.Text = "Pregnancy Info" Then
                If mParticipant.Member.InvokedByCGS Then
                    HelpProvider1.SetHelpKeyword(Me, "7002")
                Else
                    HelpProvider1.SetHelpKeyword(Me.ParentForm, "7000")
                End If
            End If
        End If

        ' Defaults to False. In view-only mode no event is raised at all.
        Dim [readonly] As Boolean
        If IsViewOnly = False Then
            ' Tracing the two branches: a Pregnant participant sees tab 0 as read-only. Any other
            ' status reaches the second branch, because the NonBreastFeeding-and-BreastFeeding
            ' test can never be true on its own, and sees tab 1 as read-only. For example,
            ' BreastFeeding with tab 1 selected raises True, while Pregnant with tab 1 selected
            ' raises False.
            If mWicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant AndAlso utabHealthInformation.Tabs(0).Selected = True Then
                [readonly] = True
            ElseIf mWicStatusCode <> WIC.Common.Enums.WicStatusCode.Pregnant OrElse mWicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding AndAlso mWicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Then
                If utabHealthInformation.Tabs(1).Selected = True Then
                    [readonly] = True
                End If
            End If

            If [readonly] = True Then
                RaiseEvent ReadonlyTabFocus(Me, True)
            Else
                RaiseEvent ReadonlyTabFocus(Me, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty box changes nothing. Text that CInt cannot convert throws, and the exception is
    ''' passed to the parent form's HandleException. A count of 0 disables and blanks the
    ''' prior-pregnancy fields and unchecks the history boxes. Any other number re-enables them,
    ''' except where a risk factor lock applies.
    ''' </summary>
    Private Sub umeNumberOfPregnancies_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeNumberOfPregnancies.TextChanged
        Try
            If (umeNumberOfPregnancies.Text <> String.Empty) Then
                If (CInt(umeNumberOfPregnancies.Text) = 0) Then
                    umeNumberOfLiveBirths.Enabled = False
                    umeNumberOfLiveBirths.Text = ""
                    umeNumberOfWicPregnancies.Enabled = False
                    umeNumberOfWicPregnancies.Text = ""
                    umeNumOfPrevPreg20OrMoreWeeks.Enabled = False
                    umeNumOfPrevPreg20OrMoreWeeks.Text = ""
                    umeLastPregnancyEnded.Enabled = False
                    umeLastPregnancyEnded.Text = ""
                    chkLowBirthWeight.Enabled = False
                    chkPrematureBirth.Enabled = False
                    chkFetalOrNeonatalLoss.Enabled = False
                    chkHistoryOfGestationalDiabetesP.Enabled = False
                    chkHistoryOfPreeclampsiaP.Enabled = False


                    chkLowBirthWeight.Checked = False
                    chkPrematureBirth.Checked = False
                    chkFetalOrNeonatalLoss.Checked = False
                    chkHistoryOfGestationalDiabetesP.Checked = False
                    chkHistoryOfPreeclampsiaP.Checked = False

                Else

                    umeNumberOfLiveBirths.Enabled = True
                    umeNumberOfWicPregnancies.Enabled = True
                    umeNumOfPrevPreg20OrMoreWeeks.Enabled = True
                    umeLastPregnancyEnded.Enabled = True
                    chkLowBirthWeight.Enabled = True
                    chkPrematureBirth.Enabled = True
                    chkFetalOrNeonatalLoss.Enabled = True

                    ' This lock check passes False, while the ones below pass True. It drives
                    ' chkGestationalDiabetesP, which the zero branch above leaves untouched.
                    If IsRiskFactorLocked("302", False) = True Then
                        chkGestationalDiabetesP.Enabled = False


                    Else
                        chkGestationalDiabetesP.Enabled = True

                    End If


                    ' The history-of-gestational-diabetes box stays disabled if either risk factor
                    ' "303" or "302" is locked. Both are checked with True.
                    If IsRiskFactorLocked("303", True) Then
                        chkHistoryOfGestationalDiabetesP.Enabled = False
                    ElseIf IsRiskFactorLocked("302", True) Then
                        chkHistoryOfGestationalDiabetesP.Enabled = False
                    Else
                        chkHistoryOfGestationalDiabetesP.Enabled = True
                    End If

                    If IsRiskFactorLocked("304", True) Then
                        chkHistoryOfPreeclampsiaP.Enabled = False
                    Else
                        chkHistoryOfPreeclampsiaP.Enabled = True
                    End If

                End If
            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Only a six-character trimmed entry is passed to PadMonthWithZeros. Entries of any other
    ''' length are left as typed.
    ''' </summary>
    Private Sub umeDatePrenatalCareBeganPP_Leave(sender As Object, e As EventArgs) Handles umeDatePrenatalCareBeganPP.Leave
        If umeDatePrenatalCareBeganPP.Text.Trim.Length = 6 Then
            umeDatePrenatalCareBeganPP.Text = PadMonthWithZeros(umeDatePrenatalCareBeganPP.Text)
        End If
    End Sub

    ''' <summary>
    ''' Checking the box detaches chkBreastfeedingNow's CheckStateChanged handler while that box is
    ''' disabled and unchecked, so its own logic does not run. The reasons list, end date and amount
    ''' are then disabled and cleared. The verified date is re-evaluated on both paths.
    ''' </summary>
    Private Sub chkBFBeyondOneYear_CheckedChanged(sender As Object, e As EventArgs) Handles chkBFBeyondOneYear.CheckedChanged
        If chkBFBeyondOneYear.Checked = True Then
            RemoveHandler chkBreastfeedingNow.CheckStateChanged, AddressOf chkBreastfeedingNow_CheckStateChanged
            chkBreastfeedingNow.Enabled = False
            chkBreastfeedingNow.Checked = False
            AddHandler chkBreastfeedingNow.CheckStateChanged, AddressOf chkBreastfeedingNow_CheckStateChanged
            lstBreastfeedReasonsStopped.Enabled = False
            lstBreastfeedReasonsStopped.ClearSelected()
            lstBreastfeedReasonsStopped.SelectedIndex = -1
            uccBreastfeedEndDate.Enabled = False

            uccBreastfeedEndDate.Value = DBNull.Value
            cboBreastfeedamount.Enabled = False
        Else
            ' Reasons and end date are offered only when the participant ever breastfed and is not
            ' breastfeeding now, and not in Halo mode inside the participant folder. In that path
            ' the start date is disabled. Otherwise both are disabled and cleared.
            If radEverBreastFedYes.Checked AndAlso chkBreastfeedingNow.Checked = False Then
                lstBreastfeedReasonsStopped.Enabled = Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Halo AndAlso Mode = ctlParticipantControlBase.ModeEnum.ParticipantFolder)
                uccBreastfeedEndDate.Enabled = Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Halo AndAlso Mode = ctlParticipantControlBase.ModeEnum.ParticipantFolder)
                uccBreastfeedStartDate.Enabled = False
            Else
                lstBreastfeedReasonsStopped.Enabled = False
                lstBreastfeedReasonsStopped.ClearSelected()
                lstBreastfeedReasonsStopped.SelectedIndex = -1
                uccBreastfeedEndDate.Enabled = False

                uccBreastfeedEndDate.Value = DBNull.Value
            End If
            ' The amount combo follows chkBreastfeedingNow's current Enabled state. It is also
            ' blocked in Halo mode anywhere, and in FoodInstruments mode inside the participant
            ' folder.
            cboBreastfeedamount.Enabled = (chkBreastfeedingNow.Enabled) AndAlso Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Halo Or (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.FoodInstruments AndAlso Mode = ctlParticipantControlBase.ModeEnum.ParticipantFolder))
        End If
        uccDateBreastfeedingVerified.Enabled = DateBreastfeedingVerifiedEnabled()
    End Sub

    ''' <summary>
    ''' Household smoking is a single answer shown on both tabs, so a selection on either combo is
    ''' copied to the other.
    ''' </summary>
    Private Sub ucboHouseholdSmokingPostpartum_RowSelected(sender As Object, e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles ucboHouseholdSmokingPostpartum.RowSelected
        ucboHouseholdSmokingPregnancy.Value = ucboHouseholdSmokingPostpartum.Value
    End Sub

    Private Sub ucboHouseholdSmokingPregnancy_RowSelected(sender As Object, e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles ucboHouseholdSmokingPregnancy.RowSelected
        ucboHouseholdSmokingPostpartum.Value = ucboHouseholdSmokingPregnancy.Value
    End Sub

    ''' <summary>
    ''' One handler serves both the weight-gained and weight-at-delivery fields, so leaving either
    ''' one recomputes the postpartum BMI.
    ''' </summary>
    Private Sub umeWeightGained_Leave(sender As Object, e As EventArgs) Handles umeWeightGained.Leave, umeWeightAtDelivery.Leave
        CalculateBMIPP()
    End Sub


#End Region

End Class
