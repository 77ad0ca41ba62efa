' Event handlers that keep the breastfeeding fields of the health-information control consistent
' with three inputs: the ever-breastfed radio group, the breastfeeding-now check box and the
' breastfeeding-amount combo. Each handler first runs a permission check once loading is over;
' when the user lacks food-prescription permission, it puts the control back to its previous or
' stored value, throws FormVerificationException with mBrokenRules, hands it to the parent form's
' HandleException and ClearHalo, and exits. Otherwise it enables, disables or clears the dependent
' dates, reasons list and check boxes. Those choices depend on the application mode, the control's
' Mode, the certification effective date, the child's age and mWicStatus. The handlers trigger one
' another through programmatic Checked and SelectedValue changes, so several of them detach a
' handler around such changes and reattach it afterwards.
#Region " Imports "

Imports WIC.Windows.Common
Imports WIC.Common
Imports DRALENIA.BPDS
Imports WIC.Shared.ErrorHandlers
Imports WIC.Common.Enums
Imports WIC.Shared.Constants
Imports WIC.Shared

#End Region

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

#Region " Controls "

#End Region

#Region " Falgs "

#End Region


#Region "Private Variables"


#End Region

#Region " Event Procedures "

    ''' <summary>
    ''' The permission lock applies only when mWicStatus is not "C", the stored child record is
    ''' currently breastfed and the user cannot prescribe food. In that case the radio matching the
    ''' stored HasEverBreastfed value is checked again, and a stored value other than Y, N or U
    ''' reverts nothing. Checking a radio in code raises CheckedChanged again, and in that nested
    ''' call the stored value already matches, so it goes on to refresh the dependent fields.
    ''' </summary>
    Private Sub radioEverBreastFed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radEverBreastFedUnknown.CheckedChanged, radEverBreastFedNo.CheckedChanged, radEverBreastFedYes.CheckedChanged
        Try
            If Not Loading Then
                If mWicStatus <> "C" _
                        AndAlso mParticipant.Child.IsCurrentlyBreastfed _
                        AndAlso Not HasFoodPrescriptionPermissions() Then

                    Select Case mParticipant.Child.HasEverBreastfed
                        Case "Y"
                            If Not radEverBreastFedYes.Checked Then
                                radEverBreastFedYes.Checked = True
                                Throw New FormVerificationException(mBrokenRules)
                            End If
                        Case "N"
                            If Not radEverBreastFedNo.Checked Then
                                radEverBreastFedNo.Checked = True
                                Throw New FormVerificationException(mBrokenRules)
                            End If
                        Case "U"
                            If Not radEverBreastFedUnknown.Checked Then
                                radEverBreastFedUnknown.Checked = True
                                Throw New FormVerificationException(mBrokenRules)
                            End If
                    End Select

                    ' This is reached only under the lock when the checked radio already matches
                    ' the stored value.
                    cboBirthFacility.Focus()
                End If
            End If
        Catch ex As Exception
            ' ParentForm must be a DRALENIA.BPDS form, or this cast throws inside the Catch.
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).ClearHalo()

            ' Leaving here skips all the enabling logic below, so the dependent fields keep their
            ' current state after a rejected change.
            Exit Sub
        End Try

        ' Both check-box handlers are detached so that the Checked assignments below do not run
        ' their permission checks, reverts and eligibility logic; the Finally block reattaches
        ' them even if an exception escapes.
        Try
            RemoveHandler chkBFBeyondOneYear.CheckedChanged, AddressOf chkBFBeyondOneYear_CheckedChanged
            RemoveHandler chkBreastfeedingNow.CheckedChanged, AddressOf chkBreastfeedingNow_CheckStateChanged

            If radEverBreastFedYes.Checked _
                    AndAlso radEverBreastFedYes.Enabled Then
                uccBreastfeedStartDate.Enabled = True
                ' This test recurs throughout: a field is read-only only when the application runs
                ' ClientServer and the control is in ParticipantFolder mode. ClientLocal in
                ' ParticipantFolder, or any mode other than ParticipantFolder, leaves it enabled.
                uccBreastfeedEndDate.Enabled = Not (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) _
                                                     AndAlso Me.Mode = ModeEnum.ParticipantFolder)
                uccDateBreastfeedingVerified.Enabled = Not (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) _
                                                    AndAlso Me.Mode = ModeEnum.ParticipantFolder)
                ' The reasons-stopped list is enabled only when neither the breastfeeding-now nor
                ' the beyond-one-year box is checked and the ClientServer/ParticipantFolder case
                ' does not hold. For example, a checked breastfeeding-now box disables it.
                lstBreastfeedReasonsStopped.Enabled = (chkBreastfeedingNow.Checked _
                                                        OrElse chkBFBeyondOneYear.Checked _
                                                        OrElse (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) _
                                                                AndAlso Me.Mode = ModeEnum.ParticipantFolder)) = False

            ElseIf radEverBreastFedNo.Checked AndAlso radEverBreastFedNo.Enabled _
                        OrElse radEverBreastFedUnknown.Checked AndAlso radEverBreastFedUnknown.Enabled Then

                ' No or Unknown wipes all breastfeeding data. The dates become DBNull and the
                ' reasons list loses its selection, so nothing of a prior Yes answer is kept.
                chkBreastfeedingNow.Checked = False
                chkBreastfeedingNow.Enabled = False
                uccBreastfeedStartDate.Enabled = False
                uccBreastfeedStartDate.Value = System.DBNull.Value
                uccBreastfeedEndDate.Enabled = False
                uccBreastfeedEndDate.Value = System.DBNull.Value
                uccDateBreastfeedingVerified.Enabled = False
                uccDateBreastfeedingVerified.Value = System.DBNull.Value
                lstBreastfeedReasonsStopped.ClearSelected()
                lstBreastfeedReasonsStopped.SelectedIndex = -1
                lstBreastfeedReasonsStopped.Enabled = False
            End If

            uccDateSolidsWereIntroduced.Enabled = Not (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) _
                                                        AndAlso Me.Mode = ModeEnum.ParticipantFolder)
            ' Tab stops are refreshed after every radio change so the group's tab position follows
            ' the checked radio.
            SetEverBreastfedTab()
            ' In the guided script, age is measured against today. A child under one year gets the
            ' breastfeeding-now box enabled, and an older child gets the beyond-one-year box. For
            ' example, a child born 11 months ago has a first birthday one month ahead, so the
            ' now-box is enabled.
            If Mode = ModeEnum.CertGuidedScript Then
                If radEverBreastFedYes.Checked Then
                    If mParticipant.Member.DateOfBirth.AddYears(1) > Date.Now Then
                        chkBreastfeedingNow.Enabled = True
                    Else
                        chkBFBeyondOneYear.Enabled = True
                    End If
                    If chkBreastfeedingNow.Checked Then
                        ' Inside this branch the box is checked, so the amount combo is always
                        ' enabled here.
                        cboBreastfeedamount.Enabled = chkBreastfeedingNow.Checked
                    Else
                        If Not chkBFBeyondOneYear.Checked Then
                            lstBreastfeedReasonsStopped.Enabled = True
                            uccBreastfeedEndDate.Enabled = True
                        End If
                    End If
                Else
                    '' This is to handle the radio everfeed changes
                    chkBFBeyondOneYear.Enabled = False
                    ' Unchecking this box does not run its handler, because it was detached above.
                    chkBFBeyondOneYear.Checked = False
                    cboBreastfeedamount.Enabled = False
                    lstBreastfeedReasonsStopped.Enabled = False
                    lstBreastfeedReasonsStopped.ClearSelected()
                    lstBreastfeedReasonsStopped.SelectedIndex = -1
                    uccBreastfeedEndDate.Enabled = False
                End If
            Else

                If radEverBreastFedYes.Checked Then
                    If Not (IsNothing(mParticipant.Certification)) AndAlso Not IsNothing(mParticipant.Certification.EffectiveDate) Then
                        ' The infant window requires that the child was under one year at the
                        ' certification effective date and is under 13 months today. A
                        ' certification effective at 10 months passes while the child is 12.5
                        ' months old and fails once the child reaches 13.5 months.
                        If mParticipant.Member.DateOfBirth.AddYears(1) > mParticipant.Certification.EffectiveDate AndAlso mParticipant.Member.DateOfBirth.AddMonths(13) > Date.Now Then

                            chkBreastfeedingNow.Enabled = (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) Or _
                                                            WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientLocal, WIC.Common.Utilities.ApplicationModeType)) = False _
                                                            OrElse Me.Mode <> ModeEnum.ParticipantFolder

                            If chkBreastfeedingNow.Checked Then
                                cboBreastfeedamount.Enabled = Not (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) _
                                                                AndAlso Me.Mode = ModeEnum.ParticipantFolder)
                            Else
                                If Not chkBFBeyondOneYear.Checked Then
                                    lstBreastfeedReasonsStopped.Enabled = Not (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) _
                                                                        AndAlso Me.Mode = ModeEnum.ParticipantFolder)
                                    uccBreastfeedEndDate.Enabled = Not (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) _
                                                                    AndAlso Me.Mode = ModeEnum.ParticipantFolder)
                                End If
                            End If
                        End If

                    End If

                    '' If the certification is effective after the first birthday or the child is past 13 months then Enable chkBFBeyondOneYear checkbox
                    If Not (IsNothing(mParticipant.Certification)) AndAlso Not IsNothing(mParticipant.Certification.EffectiveDate) Then
                        ' The Then branch is empty, so only children outside the infant window
                        ' reach the Else. Without a certification, or with one but inside the
                        ' window, the beyond-one-year box keeps whatever state it had.
                        If mParticipant.Member.DateOfBirth.AddYears(1) > mParticipant.Certification.EffectiveDate AndAlso mParticipant.Member.DateOfBirth.AddMonths(13) > Date.Now Then
                        Else
                            chkBFBeyondOneYear.Enabled = (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) Or _
                                                       WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientLocal, WIC.Common.Utilities.ApplicationModeType)) = False _
                                   OrElse Me.Mode <> ModeEnum.ParticipantFolder
                        End If
                    End If

                    ' These status codes override the mode-based results above: "C" always enables
                    ' the beyond-one-year box and "I" always enables the breastfeeding-now box.
                    If mWicStatus = "C" Then
                        chkBFBeyondOneYear.Enabled = True
                    ElseIf mWicStatus = "I" Then
                        chkBreastfeedingNow.Enabled = True
                    End If

                Else
                    chkBFBeyondOneYear.Enabled = False
                    chkBFBeyondOneYear.Checked = False
                    cboBreastfeedamount.Enabled = False
                    lstBreastfeedReasonsStopped.Enabled = False
                    uccBreastfeedEndDate.Enabled = False
                End If

            End If
        Finally
            AddHandler chkBFBeyondOneYear.CheckedChanged, AddressOf chkBFBeyondOneYear_CheckedChanged
            AddHandler chkBreastfeedingNow.CheckedChanged, AddressOf chkBreastfeedingNow_CheckStateChanged
        End Try
    End Sub

    ''' <summary>
    ''' Only the checked radio is a tab stop, so Tab enters the group once. When none is checked,
    ''' Yes is made the stop so the group stays reachable by keyboard.
    ''' </summary>
    Private Sub SetEverBreastfedTab()

        radEverBreastFedYes.TabStop = radEverBreastFedYes.Checked
        radEverBreastFedNo.TabStop = radEverBreastFedNo.Checked
        radEverBreastFedUnknown.TabStop = radEverBreastFedUnknown.Checked

        If Not radEverBreastFedYes.Checked AndAlso Not radEverBreastFedNo.Checked AndAlso Not radEverBreastFedUnknown.Checked Then
            radEverBreastFedYes.TabStop = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the radio handler, this lock does not look at mWicStatus or the stored child record.
    ''' Any change made by a user without food-prescription permission is flipped back.
    ''' </summary>
    Private Sub chkBreastfeedingNow_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkBreastfeedingNow.CheckedChanged
        Try
            'If the form load is complete AND 
            'we are not a Food Prescriber then revert the change
            If Not Loading _
                    AndAlso Not HasFoodPrescriptionPermissions() Then

                ' The flip back is done with the handler detached, so it does not re-enter this
                ' method and throw a second time.
                RemoveHandler chkBreastfeedingNow.CheckedChanged, AddressOf chkBreastfeedingNow_CheckStateChanged
                chkBreastfeedingNow.Checked = Not chkBreastfeedingNow.Checked
                AddHandler chkBreastfeedingNow.CheckedChanged, AddressOf chkBreastfeedingNow_CheckStateChanged
                Throw New FormVerificationException(mBrokenRules)
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).ClearHalo()

            Exit Sub
        End Try
        Try


            If Not Loading Then

                If chkBreastfeedingNow.Checked Then

                    'Should Combobox be enabled?
                    If radEverBreastFedYes.Checked Then
                        cboBreastfeedamount.Enabled = (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) Or _
                                                WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientLocal, WIC.Common.Utilities.ApplicationModeType)) = False _
                        OrElse Me.Mode <> ModeEnum.ParticipantFolder
                    End If

                    ' When breastfeeding is now checked, an amount of none no longer fits, so the
                    ' selection is cleared. The combo handler is detached so its lock and cascade
                    ' do not run.
                    If cboBreastfeedamount.SelectedValue = "4" Then  '"4" = 4 (none)
                        RemoveHandler cboBreastfeedamount.SelectedIndexChanged, AddressOf cboBreastfeedamount_SelectedIndexChanged
                        cboBreastfeedamount.SelectedIndex = -1
                        cboBreastfeedamount.SelectedIndex = -1
                        AddHandler cboBreastfeedamount.SelectedIndexChanged, AddressOf cboBreastfeedamount_SelectedIndexChanged
                    End If

                    ' Currently breastfeeding means the stop reasons and end date do not apply, so
                    ' both are cleared and locked.
                    lstBreastfeedReasonsStopped.Enabled = False
                    lstBreastfeedReasonsStopped.ClearSelected()
                    lstBreastfeedReasonsStopped.SelectedIndex = -1
                    uccBreastfeedEndDate.Enabled = False
                    uccBreastfeedEndDate.Value = System.DBNull.Value

                Else

                    ' Unchecking forces the amount to none. If the combo handler is attached and
                    ' the combo is still enabled, this assignment runs that handler before the
                    ' next line disables the combo.
                    cboBreastfeedamount.SelectedValue = "4"
                    cboBreastfeedamount.Enabled = False
                    If radEverBreastFedYes.Checked AndAlso Not chkBFBeyondOneYear.Checked Then
                        lstBreastfeedReasonsStopped.Enabled = (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) Or _
                                                                WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientLocal, WIC.Common.Utilities.ApplicationModeType)) = False _
                                                                OrElse Me.Mode <> ModeEnum.ParticipantFolder
                        uccBreastfeedEndDate.Enabled = (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) Or _
                                                            WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientLocal, WIC.Common.Utilities.ApplicationModeType)) = False _
                                                            OrElse Me.Mode <> ModeEnum.ParticipantFolder
                    End If



                End If


                ' The flag is reset before each eligibility check, so a result from an earlier
                ' change is not carried over.
                mTerminateMother = False

                '*******************************************************
                'Check the mother's eligibility Rule
                '*******************************************************
                If Not CheckMothersEligibility() Then
                    ' A failed mother's-eligibility check undoes the toggle without re-entering,
                    ' restores the stored amount and re-enables the combo, and then reports
                    ' mBrokenRules.
                    RemoveHandler chkBreastfeedingNow.CheckedChanged, AddressOf chkBreastfeedingNow_CheckStateChanged
                    chkBreastfeedingNow.Checked = Not chkBreastfeedingNow.Checked
                    If Not mParticipant.Child Is Nothing Then
                        cboBreastfeedamount.SelectedValue = mParticipant.Child.AmountBreastfeedingCode
                        cboBreastfeedamount.Enabled = True
                    End If
                    AddHandler chkBreastfeedingNow.CheckedChanged, AddressOf chkBreastfeedingNow_CheckStateChanged
                    Throw New FormVerificationException(mBrokenRules)
                End If
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).ClearHalo()

            Exit Sub
        End Try

        ' This block runs only when neither Try above exited early. It adjusts the start date and
        ' the feeding dates only while the now-box is enabled.
        If chkBreastfeedingNow.Enabled Then
            If chkBreastfeedingNow.Checked Then
                uccBreastfeedStartDate.Enabled = True
                ' The food package 3 verified date opens only when its requires box is both
                ' checked and enabled.
                uccFoodPkg3VerifiedChild.Enabled = chkRequiresFoodPkg3Child.Checked AndAlso chkRequiresFoodPkg3Child.Enabled
            Else
                uccBreastfeedStartDate.Enabled = False
            End If
            uccDateSolidsWereIntroduced.Enabled = Not (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) _
                                                        AndAlso Me.Mode = ModeEnum.ParticipantFolder)
            uccDateSupplementalFeedingBegan.Enabled = Not (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) _
                                                            AndAlso Me.Mode = ModeEnum.ParticipantFolder)

            If ((chkBreastfeedingNow.Checked = False) AndAlso (radEverBreastFedYes.Checked = True) AndAlso (chkBFBeyondOneYear.Checked = False)) Then

                lstBreastfeedReasonsStopped.Enabled = True
                uccBreastfeedEndDate.Enabled = Not (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) _
                                                    AndAlso Me.Mode = ModeEnum.ParticipantFolder)
                uccBreastfeedEndDate.Value = System.DBNull.Value
                uccBreastfeedStartDate.Enabled = True
            End If
        End If

        ' The verified date's state is always recomputed by DateBreastfeedingVerifiedEnabled,
        ' whichever branch ran above.
        uccDateBreastfeedingVerified.Enabled = DateBreastfeedingVerifiedEnabled()

        If chkBreastfeedingNow.Checked AndAlso radEverBreastFedYes.Checked Then
            cboBreastfeedamount.Enabled = True
        End If

    End Sub

    Private Sub cboBreastfeedamount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not cboBreastfeedamount.Enabled Then
            Exit Sub
        End If

        Try

            'If Form Load is complete AND
            'we are in the child folder AND 
            'we are not a food Prescriber then revert the change

            If Not Loading _
                    AndAlso Not mParticipant.Child Is Nothing _
                    AndAlso Not HasFoodPrescriptionPermissions() Then

                ' The stored code is restored only when it is not empty. With an empty stored code
                ' the user's selection stays, but the exception is still thrown.
                If mParticipant.Child.AmountBreastfeedingCode <> String.Empty Then
                    cboBreastfeedamount.SelectedValue = mParticipant.Child.AmountBreastfeedingCode.Trim
                End If
                Throw New FormVerificationException(mBrokenRules)

            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).ClearHalo()

            Exit Sub
        End Try

        ' The comparison uses the display text against ExclusivelyBreastfeeding. Exclusive
        ' breastfeeding rules out supplemental feeding and food package 3, so those fields are
        ' cleared and locked.
        If (cboBreastfeedamount.Text = ExclusivelyBreastfeeding) Then
            uccDateSupplementalFeedingBegan.Enabled = False
            uccDateSupplementalFeedingBegan.Value = System.DBNull.Value
            chkRequiresFoodPkg3Child.Enabled = False
            chkRequiresFoodPkg3Child.Checked = False
            uccFoodPkg3VerifiedChild.Enabled = False
            uccFoodPkg3VerifiedChild.Value = System.DBNull.Value
        Else

            If radEverBreastFedYes.Checked Then

                If cboBreastfeedamount.SelectedValue = "4" Then '"4" = 4 (none)
                    cboBreastfeedamount.Enabled = False
                    chkBreastfeedingNow.Checked = False
                    If Not mParticipant.Certification Is Nothing Then

                        ' After a none amount, the now-box stays enabled unless the certification
                        ' status is NonBreastFeeding. With no certification, its enabled state is
                        ' left unchanged.
                        If mParticipant.Certification.WicStatusCode = WicStatusCode.NonBreastFeeding Then
                            chkBreastfeedingNow.Enabled = False
                        Else
                            chkBreastfeedingNow.Enabled = True
                        End If
                    End If
                Else
                    ' Any amount other than none implies current breastfeeding, so the now-box is
                    ' enabled and checked. Checking it raises its handler, which runs the
                    ' permission and mother's-eligibility checks.
                    If Not chkBreastfeedingNow.Enabled Then
                        chkBreastfeedingNow.Enabled = True
                    End If
                    If chkBreastfeedingNow.Checked = False Then
                        chkBreastfeedingNow.Checked = True
                    End If
                End If

            End If

            uccDateSolidsWereIntroduced.Enabled = Not (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) _
                                                        AndAlso Me.Mode = ModeEnum.ParticipantFolder)
            uccDateSupplementalFeedingBegan.Enabled = Not (WIC.Common.Utilities.ApplicationMode = CType(ApplicationModeType.ClientServer, WIC.Common.Utilities.ApplicationModeType) _
                                                            AndAlso Me.Mode = ModeEnum.ParticipantFolder)

            chkRequiresFoodPkg3Child.Enabled = True
            uccFoodPkg3VerifiedChild.Enabled = chkRequiresFoodPkg3Child.Checked

        End If

    End Sub

#End Region

End Class
