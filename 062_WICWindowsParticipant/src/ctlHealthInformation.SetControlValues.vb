' Sets the enabled, visible and selected state of the health information screen's controls each
' time the participant control is filled, by choosing the child, pregnancy or postpartum panel
' from the WIC status code. OnSetControlValues drives the work: it fixes the status code, the help
' topic and the required-field mappings, then calls the panel-specific Modify routines. After
' those routines it applies overrides in a fixed order for application mode, business rules,
' read-only state and staff permission. Later steps overwrite earlier ones, so moving a step can
' change which rule decides a control's state.
#Region "Imports"

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.Shared.Security.ApplicationManager
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.Windows.Common
Imports WIC.Windows.Common.GuiUtils
Imports Infragistics.Win.UltraWinGrid
Imports WIC.Common.Utilities

#End Region

Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase

#Region "Methods"

    ''' <summary>
    ''' Populates the form.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()
        ' Without a parent form nothing runs, and Loading is left as it was; the parent form is
        ' also the exception handler and the help target used below.
        If Not Me.ParentForm Is Nothing Then
            ' Any exception from here on goes to the parent form's HandleException, and Loading is
            ' cleared in the Finally block even after a failure.
            Try
                '*******************************************************************
                'NOTE: Do not use try/catch with setting control values because 
                'this would mask errors that occur on the screen; however, we want to
                'report errors in this case, not the the parentform loads all
                'the subcontrols and call setcontrolvalues on each one...
                '*******************************************************************
                Me.Loading = True

                'initialize the WIC status code
                Me.SetWicStatusCode()
                ' This must follow SetWicStatusCode, because the help keyword is chosen from
                ' mWicStatusCode.
                Me.SetHelpKeyword()
                ' The flag is True only when a certification exists and has a VOC document; a
                ' missing certification gives False rather than an error.
                Me.mIsVocCertification = Not Me.mParticipant.Certification Is Nothing AndAlso Me.mParticipant.Certification.HasVocDocument

                ' The required-field rows are loaded into mRequiredFields, a member field, so
                ' other methods of the class can read them.
                Dim mRefData As New WIC.LocalCache.LocalReferenceData()
                'the wic status code is needed to look up the required fields
                mRefData.GetData(LocalReferenceData.TableEnum.RequiredFields, _
                        RequiredFieldMapping.GetMappings, Me.mRequiredFields, Nothing, False)

                'Setting the Intake type for Standard enrollment.
                If Not Me.mParticipant.Certification Is Nothing Then
                    ' Only mWicStatus is set here; the panel choice below reads mWicStatusCode,
                    ' which SetWicStatusCode filled.
                    Me.mWicStatus = Me.mParticipant.Certification.WicStatusCode
                Else
                    Me.mWicStatus = Me.mParticipant.Member.WicStatusCode
                End If

                ' Infants and children get the child panel, and the women's panel is hidden.
                If Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.Child OrElse _
                   Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.Infant Then

                    Me.pnlChild.Visible = True
                    Me.pnlWomen.Visible = False

                    If Me.IsViewOnly Then    'participant folder mode
                        Me.ModifyChildInfoControlsForParticipantFolder()
                    Else
                        Me.ModifyChildInfoControlsForCertGuidedScript()
                    End If

                    Me.InitializeChildInfoControls()

                    ' The Try with an empty Finally serves as a block that Exit Try can leave
                    ' early; control then continues at the Init assignments after End Try.
                    Try
                        '---------------------------------------
                        'Controls for Breastfeeding now & Amt--
                        '---------------------------------------
                        If Mode = ModeEnum.ParticipantFolder Then

                            ' Folder mode compares the infant's age with the certification's
                            ' effective date and with the current time; without a certification,
                            ' none of these controls change.
                            If Me.radEverBreastFedYes.Checked = True Then
                                If Not mParticipant.Certification Is Nothing Then  'cert mode 
                                    ' For example, an infant born 6 months before the effective
                                    ' date who is now 7 months old passes both tests, so
                                    ' "breastfeeding now" is enabled and "beyond one year" is
                                    ' disabled.
                                    If mParticipant.Member.DateOfBirth.AddYears(1) > mParticipant.Certification.EffectiveDate Then ' and < 1 year
                                        If mParticipant.Member.DateOfBirth.AddMonths(13) > Now Then
                                            Me.chkBreastfeedingNow.Enabled = Not (WIC.Common.Utilities.ApplicationMode = ApplicationModeType.ReadOnlyDemo Or WIC.Common.Utilities.ApplicationMode = ApplicationModeType.ReadOnlyOnline)
                                            Me.chkBFBeyondOneYear.Enabled = False
                                            Exit Try
                                        End If
                                    End If
                                    ' For example, an infant born 10 months before the effective
                                    ' date who is now 14 months old fails the 13-month test above
                                    ' and lands here: "beyond one year" opens, and "breastfeeding
                                    ' now" stays usable only if it is already checked.
                                    If mParticipant.Member.DateOfBirth.AddYears(1) > mParticipant.Certification.EffectiveDate Then ' > 1 year
                                        If mParticipant.Member.DateOfBirth.AddMonths(13) <= Now Then
                                            Me.chkBFBeyondOneYear.Enabled = Not (WIC.Common.Utilities.ApplicationMode = ApplicationModeType.ReadOnlyDemo Or WIC.Common.Utilities.ApplicationMode = ApplicationModeType.ReadOnlyOnline)
                                            If Me.chkBreastfeedingNow.Checked = False Then Me.chkBreastfeedingNow.Enabled = False
                                            If Me.chkBreastfeedingNow.Checked = True Then Me.chkBreastfeedingNow.Enabled = Not (WIC.Common.Utilities.ApplicationMode = ApplicationModeType.ReadOnlyDemo Or WIC.Common.Utilities.ApplicationMode = ApplicationModeType.ReadOnlyOnline)
                                            Exit Try
                                        End If
                                    End If
                                    ' A child who was already a year old on the effective date,
                                    ' for example born 15 months before it, cannot record current
                                    ' breastfeeding; only "beyond one year" is offered.
                                    If mParticipant.Member.DateOfBirth.AddYears(1) <= mParticipant.Certification.EffectiveDate Then ' this comes from SOWs
                                        Me.chkBreastfeedingNow.Enabled = False
                                        Me.chkBFBeyondOneYear.Enabled = Not (WIC.Common.Utilities.ApplicationMode = ApplicationModeType.ReadOnlyDemo Or WIC.Common.Utilities.ApplicationMode = ApplicationModeType.ReadOnlyOnline)
                                    End If
                                End If
                            Else

                                ' If none of the three ever-breastfed options is selected, both
                                ' checkboxes keep their current state.
                                If Me.radEverBreastFedNo.Checked = True OrElse Me.radEverBreastFedUnknown.Checked Then
                                    Me.chkBreastfeedingNow.Enabled = False
                                    Me.chkBFBeyondOneYear.Enabled = False
                                End If
                            End If

                        ElseIf Mode = ModeEnum.CertGuidedScript Then
                            If Me.radEverBreastFedYes.Checked = True Then
                                ' The cert guided script measures age against the current time
                                ' only and ignores the read-only application modes that folder
                                ' mode checks.
                                If mParticipant.Member.DateOfBirth.AddYears(1) > Now Then
                                    Me.chkBreastfeedingNow.Enabled = True
                                    Me.chkBFBeyondOneYear.Enabled = False
                                Else
                                    Me.chkBFBeyondOneYear.Enabled = True
                                    ' If "breastfeeding now" is not checked, its enabled state is
                                    ' left as it was.
                                    If Me.chkBreastfeedingNow.Checked = True Then Me.chkBreastfeedingNow.Enabled = True
                                End If
                            Else
                                If Me.radEverBreastFedNo.Checked OrElse Me.radEverBreastFedUnknown.Checked Then
                                    Me.chkBreastfeedingNow.Enabled = False
                                    Me.chkBFBeyondOneYear.Enabled = False
                                End If
                            End If

                            ' Only the cert guided script ties the amount combo to the
                            ' "breastfeeding now" checkbox in this method.
                            If Not Me.chkBreastfeedingNow.Enabled Then Me.cboBreastfeedamount.Enabled = False
                        Else
                            ' This is reached when Mode is neither ParticipantFolder nor
                            ' CertGuidedScript; the controls keep their earlier state.
                            MsgBox("Health Information Control in unrecognized mode.")
                        End If

                    Finally
                    End Try

                    ' The checkbox and amount states are recorded after the enabling logic and
                    ' only for infants and children; other statuses leave these fields unchanged.
                    InitChkBFNowState = chkBreastfeedingNow.Checked
                    InitChkBFBeyondOneYr = chkBFBeyondOneYear.Checked
                    InitCboBFAmount = cboBreastfeedamount.Text


                ElseIf Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant OrElse _
                       ((Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding OrElse _
                        Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding) AndAlso _
                        Not Me.mParticipant.Pregnancy Is Nothing) Then

                    ' Pregnant women, and postpartum women who still have a pregnancy record, get
                    ' the pregnancy controls. For the postpartum case the next block also runs.
                    Me.InitializePregnancyInfoControls()
                    Me.pnlWomen.Visible = True
                    Me.pnlChild.Visible = False

                    If Me.IsViewOnly Then    'participant folder mode
                        Me.ModifyPregnancyInfoControlsForParticipantFolder()
                    Else
                        Me.ModifyPregnancyInfoControlsForCertGuidedScript()
                    End If

                    'if the umeNumberOfPregnancies field (Total Pregnancies) is 
                    'set to 0, then don't allow entry into the umeNumberOfLiveBirths
                    ' and umeNumberOfWicPregnancies fields (TFS Bug #1060).
                    'This behavior also applies to the previous pregnancy started 
                    'date fields (TFS Bug #460).
                    If Me.umeNumberOfPregnancies.Text = "0" Then
                        Me.umeNumberOfLiveBirths.Enabled = False
                        Me.umeNumberOfWicPregnancies.Enabled = False
                        Me.umeNumOfPrevPreg20OrMoreWeeks.Enabled = False
                        Me.umeLastPregnancyEnded.Enabled = False
                        Me.chkLowBirthWeight.Enabled = False
                        Me.chkPrematureBirth.Enabled = False
                        Me.chkFetalOrNeonatalLoss.Enabled = False
                        Me.chkHistoryOfGestationalDiabetesP.Enabled = False
                        Me.chkHistoryOfPreeclampsiaP.Enabled = False
                    End If

                    If Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
                        utabHealthInformation.SelectedTab = utpPregnancyInformation.Tab
                    End If

                End If
                ' Postpartum statuses take this block even after the pregnancy block above, so
                ' both sets of controls are set up and the postpartum tab is the one left
                ' selected.
                If Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding OrElse _
                       Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Then
                    Me.InitializePostpartumInfoControls()
                    Me.pnlWomen.Visible = True
                    Me.pnlChild.Visible = False

                    If Me.IsViewOnly Then    'participant folder mode
                        Me.ModifyPostpartumInfoControlsForParticipantFolder()
                    Else
                        Me.ModifyPostpartumInfoControlsForCertGuidedScript()
                    End If


                    If Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding OrElse _
                       Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.NonBreastFeeding Then

                        utabHealthInformation.SelectedTab = utpPostpartumInformation.Tab
                    End If


                End If



                ' Every Enabled assignment after this call is applied on top of the state this
                ' call leaves.
                Me.DisableAllControls()
                ' this code will enable the date fields for the LMP_Start_Date
                ' and the "Expected Date of Confinement" field.
                If (Me.mWicStatusCode = WicStatusCode.Pregnant AndAlso _
                    mParticipant.Member.PendingCertificationId = 0) _
                 OrElse (Not Me.IsViewOnly) Then

                    If WIC.Common.Utilities.ApplicationMode = ApplicationModeType.Online Then
                        uccExpectedDeliveryDate.Enabled = True
                        uccLMPStartDate.Enabled = True
                    End If
                Else
                    uccExpectedDeliveryDate.Enabled = False
                    uccLMPStartDate.Enabled = False
                End If

                ' The cert guided script always allows pre-pregnancy height. Otherwise, for a
                ' pregnant member, height can be edited only while it is unrecorded, the
                ' application is online and no pending certification exists.
                If Me.Mode = ModeEnum.CertGuidedScript Then

                    Me.umePrePregnancyHeight.Enabled = True

                ElseIf Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then

                    If Not mParticipant.Pregnancy Is Nothing Then
                        ' Val gives 0 for a zero, empty or non-numeric height, so any of these
                        ' counts as unrecorded.
                        If (Val(mParticipant.Pregnancy.PrePregnancyHeight) = 0 AndAlso WIC.Common.Utilities.ApplicationMode = ApplicationModeType.Online) AndAlso _
                            (mParticipant.Certification Is Nothing OrElse _
                           Not mParticipant.Certification.IsPending) Then
                            umePrePregnancyHeight.Enabled = True
                        Else
                            ' This Else also runs when height is already recorded, so a value
                            ' cannot be changed once saved.
                            umePrePregnancyHeight.Enabled = False
                        End If
                    End If

                ElseIf Not Me.IsViewOnly Then
                    ' A postpartum member outside view-only mode can edit height when a pregnancy
                    ' record exists, the application is online and the certification is not
                    ' pending. If the test fails, the height control keeps its earlier state.
                    If mParticipant.Pregnancy IsNot Nothing AndAlso WIC.Common.Utilities.ApplicationMode = ApplicationModeType.Online Then
                        If mParticipant.Certification Is Nothing OrElse _
                           Not mParticipant.Certification.IsPending Then

                            Me.umePrePregnancyHeight.Enabled = True

                        End If
                    End If
                End If


                If Me.mWicStatusCode <> WIC.Common.Enums.WicStatusCode.Pregnant Then
                    uccExpectedDeliveryDate.Enabled = False
                    uccLMPStartDate.Enabled = False
                End If

                'disallow selecting these 2 checkboxes in offline mode; 
                'they where disabled in the InitializePostpartum and 
                'the InitializeChildInfocontrols functions.
                If WIC.Common.Utilities.ApplicationMode = ApplicationModeType.ReadOnlyDemo _
                   Or WIC.Common.Utilities.ApplicationMode = ApplicationModeType.ReadOnlyOnline Then
                    ' In both read-only modes the two live-birth-within-18-months checkboxes are
                    ' always disabled, whatever the earlier steps did.
                    Me.chkLiveBirth18Months.Enabled = False
                    Me.chkLiveBirth18MonthsPreg.Enabled = False
                Else

                    ' Outside read-only modes these checkboxes are only ever enabled here, never
                    ' disabled, so a failed test leaves the state set by the Initialize routines.
                    If Not Me.mParticipant.Certification Is Nothing Then

                        If ((Not Me.mParticipant.Postpartum Is Nothing) Or _
                           (Not Me.mParticipant.Woman Is Nothing)) AndAlso Me.mParticipant.Certification.IsValid Then
                            Me.chkLiveBirth18Months.Enabled = True
                        End If

                        If Not Me.mParticipant.Pregnancy Is Nothing AndAlso Me.mParticipant.Certification.IsValid Then
                            Me.chkLiveBirth18MonthsPreg.Enabled = True
                        End If
                    End If
                End If

                ' Hiding pre-pregnancy height overrides every enabling decision made above, since
                ' a hidden control cannot be used.
                If BusinessRules.IsHidePrePregnancyHeight Then
                    lblPrePregnancyHeight.Visible = False
                    umePrePregnancyHeight.Visible = False
                Else
                    lblPrePregnancyHeight.Visible = True
                    umePrePregnancyHeight.Visible = True
                End If

                If BusinessRules.IsCLN_AllowUnknownBirthHtWt Then
                    chkUnknownBirthCriteria.Visible = True
                Else
                    chkUnknownBirthCriteria.Visible = False
                End If

                ' Each verified date follows its food package 3 checkbox, so a date cannot be
                ' entered when its checkbox is locked.
                If chkRequiresFoodPkg3Child.Enabled = False Then
                    uccFoodPkg3VerifiedChild.Enabled = False
                End If
                If chkRequiresFoodPkg3.Enabled = False Then
                    uccFoodPkg3Verified.Enabled = False
                End If
                ' The pregnancy verified date is tied to its checkbox only in view-only mode;
                ' elsewhere it keeps the state set by the Modify routine.
                If Me.IsViewOnly AndAlso chkRequiresFoodPkg3Pregnancy.Enabled = False Then
                    uccFoodPkg3VerifiedPregnancy.Enabled = False
                End If

                ' AndAlso binds tighter than OrElse, so this reads IsReadOnlyAppMode OrElse
                ' (TheStateUsesLocalMIMETOServers AndAlso IsReadOnlyMode). IsReadOnlyMode alone
                ' locks nothing here unless the state also uses local MIMETO servers.
                If IsReadOnlyAppMode OrElse BusinessRules.TheStateUsesLocalMIMETOServers AndAlso IsReadOnlyMode Then
                    EnableControls(False)
                    ' The birth measurement and birth facility fields are disabled one by one, in
                    ' addition to the EnableControls(False) call.
                    umeBirthHeightIn.Enabled = False
                    umeBirthHeight8ths.Enabled = False
                    umeBirthWeightLbs.Enabled = False
                    umeBirthWeightOzs.Enabled = False
                    umeGestationWeeks.Enabled = False
                    cboBirthFacility.Enabled = False
                End If

                ' Each of the three household smoking combos is filled before
                ' EnableDisableHouseholdSmoking sets their enabled state.
                Me.LoadHouseHoldSmoking(Me.ucboHouseholdSmokingPregnancy)
                Me.LoadHouseHoldSmoking(Me.ucboHouseholdSmokingPostpartum)
                Me.LoadHouseHoldSmoking(Me.ucboHouseholdSmokingChild)

                Me.EnableDisableHouseholdSmoking()
                Me.LoadServiceSite()
                Me.EnableDisableExpectingMultipleBirths()

                ' Staff without update permission on the post-birth summary feature get every
                ' control in both tabs and in each visible panel disabled. The one exception is
                ' the infants-born button, which keeps the state it had before.
                If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.ParticipantPostbirthSummaryFolder) = False Then
                    ' For example, if the button was enabled, mBtnState is True, the bulk
                    ' disabling turns the button off, and the check further down turns it back on.
                    Dim mBtnState As Boolean = False
                    If btnInfantsBornFromThisPregnancy.Enabled Then
                        mBtnState = True
                    Else
                        mBtnState = False
                    End If

                    Call GuiUtils.DisableAllChildControls(utpPostpartumInformation)
                    Call GuiUtils.DisableAllChildControls(utpPregnancyInformation)

                    If pnlChild.Visible Then Call GuiUtils.DisableAllChildControls(pnlChild)
                    If Me.pnlWomen.Visible Then Call GuiUtils.DisableAllChildControls(pnlWomen)


                    If mBtnState Then
                        btnInfantsBornFromThisPregnancy.Enabled = True
                    Else
                        btnInfantsBornFromThisPregnancy.Enabled = False
                    End If
                End If


            Catch ex As Exception
                ' The exception goes to the parent form's handler together with the form's title;
                ' the cast needs ParentForm to be a DRALENIA.BPDS.Windows.Forms.Form.
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Finally
                ' Clearing Loading here means the flag never stays set after an exception.
                Loading = False
            End Try
        End If
    End Sub

    Private Sub SetWicStatusCode()
        If Me.IsViewOnly Then
            ' The member's status code is used here to avoid the exception thrown while
            ' viewing protocol information online for credential history for a participant. The exception 
            'shows up only in credential records made before 2008 - before we started treating pregnancies 
            'as participants in and of themselves. 
            Me.mWicStatusCode = mParticipant.Member.WicStatusCode
        Else
            ' Outside view-only mode, the certification's status is used when a certification
            ' exists, and the member's status is used otherwise.
            If Not mParticipant.Certification Is Nothing Then
                Me.mWicStatusCode = mParticipant.Certification.WicStatusCode
            Else
                Me.mWicStatusCode = mParticipant.Member.WicStatusCode
            End If
        End If
    End Sub

    Private Sub SetHelpKeyword()
        ' The navigator is set on the parent form, so help requests from the whole form open the
        ' topic chosen below.
        HelpProvider1.SetHelpNavigator(Me.ParentForm, HelpNavigator.TopicId)

        ' The keyword depends on both the status group and whether the member was opened from the
        ' cert guided script. A status outside these cases sets no keyword and keeps the navigator
        ' set above.
        Select Case Me.mWicStatusCode
            Case WIC.Common.Enums.WicStatusCode.Child, WIC.Common.Enums.WicStatusCode.Infant
                If mParticipant.Member.InvokedByCGS Then
                    HelpProvider1.SetHelpKeyword(Me.ParentForm, "7005")
                Else
                    HelpProvider1.SetHelpKeyword(Me.ParentForm, "7004")
                End If
            Case WIC.Common.Enums.WicStatusCode.Pregnant
                If mParticipant.Member.InvokedByCGS Then
                    HelpProvider1.SetHelpKeyword(Me.ParentForm, "7002")
                Else
                    HelpProvider1.SetHelpKeyword(Me.ParentForm, "7000")
                End If
            Case WIC.Common.Enums.WicStatusCode.BreastFeeding, WIC.Common.Enums.WicStatusCode.NonBreastFeeding
                If mParticipant.Member.InvokedByCGS Then
                    HelpProvider1.SetHelpKeyword(Me.ParentForm, "7003")
                Else
                    HelpProvider1.SetHelpKeyword(Me.ParentForm, "7001")
                End If
        End Select
    End Sub

    Private Sub ModifyPregnancyInfoControlsForCertGuidedScript()

        ' The cert guided script opens the pregnancy fields only for a pregnant status; for any
        ' other status it falls through to DisableAllControls.
        If Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
            uccExpectedDeliveryDate.Enabled = True
            uccLMPStartDate.Enabled = True

            Me.chkExpectingMultipleBirths.Enabled = True


            Me.chkPlanedCSection.Enabled = True
            Me.chkHasNotYetReceivedPrenatalCare.Enabled = True
            Me.umePrePregnancyWeight.Enabled = True

            Me.umeNumberOfPregnancies.Enabled = True
            Me.umeNumberOfLiveBirths.Enabled = True
            Me.umeNumberOfWicPregnancies.Enabled = True
            Me.umeNumOfPrevPreg20OrMoreWeeks.Enabled = True
            Me.umeLastPregnancyEnded.Enabled = True

            Me.cboMultivitaminPriorToPreg.Enabled = True
            Me.cboMultivitaminDuringPreg.Enabled = True
            Me.umeCigsPerDay3MonthsPPreg.Enabled = True

            Me.umeCigarettesPerDayCurrent.Enabled = True
            Me.cboSmokingChange.Enabled = True
            Me.umeAlcDrinksPerWeek3Months.Enabled = True
            Me.umeAlcDrinksPerWeekCurrent.Enabled = True

            Me.chkLowBirthWeight.Enabled = True
            Me.chkPrematureBirth.Enabled = True
            Me.chkFetalOrNeonatalLoss.Enabled = True

            Me.chkRequiresFoodPkg3Pregnancy.Enabled = True

            ' Each risk factor checkbox is enabled unless IsRiskFactorLocked reports its code as
            ' locked.
            If Me.IsRiskFactorLocked("343", True) Then
                chkDiabetesMellitusP.Enabled = False
            Else
                chkDiabetesMellitusP.Enabled = True
            End If


            ' The current gestational diabetes box checks code 302 with False, while the history
            ' box below checks the same code with True.
            If Me.IsRiskFactorLocked("302", False) Then
                chkGestationalDiabetesP.Enabled = False
            Else
                chkGestationalDiabetesP.Enabled = True
            End If

            ' The history box is locked when either of its two codes is locked.
            If Me.IsRiskFactorLocked("303", True) OrElse _
               Me.IsRiskFactorLocked("302", True) Then
                chkHistoryOfGestationalDiabetesP.Enabled = False
            Else
                chkHistoryOfGestationalDiabetesP.Enabled = True
            End If

            If Me.IsRiskFactorLocked("304", True) Then
                chkHistoryOfPreeclampsiaP.Enabled = False
            Else
                chkHistoryOfPreeclampsiaP.Enabled = True
            End If

        Else
            Me.DisableAllControls()
        End If
    End Sub
    Private Sub ModifyPregnancyInfoControlsForParticipantFolder()
        ' The first branch covers a pregnant member who has a pending certification id or has no
        ' pregnancy record. The second covers any status when the application is online and the
        ' certification is missing or not pending. Every other case falls to the Else branch,
        ' which locks the date, food package and breastfeeding controls.
        If Me.mWicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant AndAlso _
           (Not Me.mParticipant.Member.PendingCertificationId = Nothing OrElse _
            Me.mParticipant.Pregnancy Is Nothing) Then
            uccExpectedDeliveryDate.Enabled = False
            uccLMPStartDate.Enabled = False
            Me.umePrePregnancyWeight.Enabled = False
            Me.umePrePregnancyHeight.Enabled = False
            Me.chkRequiresFoodPkg3Pregnancy.Enabled = False
            Me.chkHasNotYetReceivedPrenatalCare.Enabled = False
            Me.umeDatePrenatalCareBegan.Enabled = False
        ElseIf WIC.Common.Utilities.ApplicationMode = ApplicationModeType.Online AndAlso _
               (Me.mParticipant.Certification Is Nothing OrElse _
                Not Me.mParticipant.Certification.IsPending) Then
            Me.uccExpectedDeliveryDate.Enabled = True
            Me.uccLMPStartDate.Enabled = True
            ' Besides the dates and food package box, this branch enables the hypertension
            ' checkbox and the pregnant-and-currently-breastfeeding checkboxes.
            Me.chkRequiresFoodPkg3Pregnancy.Enabled = True

            'The following line enables the check box even after recording the event so as to save the HTPF
            'form (bug #503)
            Me.chkHypertensionP.Enabled = True

            'Call the sub to enable the pregnant, currently bf checkboxes 
            Call EnablePregnantCurrentlyBFControls()

        Else
            Me.uccExpectedDeliveryDate.Enabled = False
            Me.uccLMPStartDate.Enabled = False
            Me.chkRequiresFoodPkg3Pregnancy.Enabled = False
            Me.chkHypertensionP.Enabled = False
            Me.chkCurrentlyBFInfantPregnancy.Enabled = False
            Me.chkCurrentlyBFChildPregnancy.Enabled = False
        End If
        ' In folder mode the C-section and diabetes boxes are disabled in every branch above.
        Me.chkPlanedCSection.Enabled = False
        Me.chkDiabetesMellitusP.Enabled = False
        Me.chkGestationalDiabetesP.Enabled = False

        'PT ID is not populated when the participant is Pregnant and has a null PT ID,
        'this is an existing problem caused when creating a woman with a PT ID of null.
        'bug# 520. However, please refer bug# 685 #history for root cause for the
        'null PT ID.

        If Me.umePrePregnancyWeight.Text = "0" OrElse _
           Me.umePrePregnancyWeight.Text.Length = 0 Then
            ' Pre-pregnancy weight is reconsidered whatever the branch above decided: it is
            ' editable only when it is blank or "0", the application is online and the
            ' certification is not pending. A recorded value always ends up disabled.
            If WIC.Common.Utilities.ApplicationMode = ApplicationModeType.Online AndAlso _
               (Me.mParticipant.Certification Is Nothing OrElse _
                Not Me.mParticipant.Certification.IsPending) Then
                Me.umePrePregnancyWeight.Enabled = True
            Else
                umePrePregnancyWeight.Enabled = False
            End If
        Else
            Me.umePrePregnancyWeight.Enabled = False
        End If

        ' Height follows the same blank-or-zero rule as weight, which overrides any enabled state
        ' from the first branch.
        If Me.umePrePregnancyHeight.Text = "0" OrElse _
           Me.umePrePregnancyHeight.Text.Length = 0 Then

            If WIC.Common.Utilities.ApplicationMode = ApplicationModeType.Online AndAlso _
               (Me.mParticipant.Certification Is Nothing OrElse _
                Not Me.mParticipant.Certification.IsPending) Then
                Me.umePrePregnancyHeight.Enabled = True
            Else
                umePrePregnancyHeight.Enabled = False
            End If
        Else
            Me.umePrePregnancyHeight.Enabled = False
        End If

        ' Bug# 26164
        If chkHasNotYetReceivedPrenatalCare.Checked OrElse Not chkHasNotYetReceivedPrenatalCare.Enabled Then
            Me.umeDatePrenatalCareBegan.Enabled = False
        Else
            Me.umeDatePrenatalCareBegan.Enabled = True
        End If


        'bug# 502
        If chkCurrentlyBFInfantPregnancy.Checked AndAlso chkCurrentlyBFInfantPregnancy.Enabled Then
            ' The amount combo requires the infant breastfeeding box to be both checked and
            ' enabled, so a checked box in the locked Else branch still leaves the amount
            ' disabled.
            Me.cboBFAmtDuringPreg.Enabled = True
        Else
            Me.cboBFAmtDuringPreg.Enabled = False
        End If

        If (chkCurrentlyBFInfantPregnancy.Checked AndAlso chkCurrentlyBFInfantPregnancy.Enabled) OrElse _
           (chkCurrentlyBFChildPregnancy.Checked AndAlso chkCurrentlyBFChildPregnancy.Enabled) Then
            ' The verified date opens when either the infant or the child breastfeeding box is
            ' checked and enabled.
            uccBFVerifiedDatePregnancy.Enabled = True
        Else
            uccBFVerifiedDatePregnancy.Enabled = False
        End If

        'Bug# 485 - Disable the total pregnancy field.

        Me.umeNumberOfPregnancies.Enabled = False

        ' The pregnancy history, vitamin, smoking and alcohol fields are disabled in every
        ' folder-mode case. The cert guided script routine, by contrast, enables them for pregnant
        ' members.
        Me.umeNumberOfLiveBirths.Enabled = False
        Me.umeNumberOfWicPregnancies.Enabled = False
        Me.umeNumOfPrevPreg20OrMoreWeeks.Enabled = False
        Me.umeLastPregnancyEnded.Enabled = False

        Me.cboMultivitaminPriorToPreg.Enabled = False
        Me.cboMultivitaminDuringPreg.Enabled = False
        Me.umeCigsPerDay3MonthsPPreg.Enabled = False

        Me.umeCigarettesPerDayCurrent.Enabled = False
        Me.cboSmokingChange.Enabled = False
        Me.umeAlcDrinksPerWeek3Months.Enabled = False
        Me.umeAlcDrinksPerWeekCurrent.Enabled = False

        Me.chkLowBirthWeight.Enabled = False
        Me.chkPrematureBirth.Enabled = False
        Me.chkFetalOrNeonatalLoss.Enabled = False

        Me.chkHistoryOfGestationalDiabetesP.Enabled = False
        Me.chkHistoryOfPreeclampsiaP.Enabled = False

        ' This runs last, after every enabling decision in this routine, and OnSetControlValues
        ' calls it again after this routine returns.
        Me.DisableAllControls()

    End Sub

#End Region

End Class
