' Links a child participant to the mother's record and keeps the birth, breastfeeding, prenatal
' and delivery-date inputs of this health information control in step with each other.
' LinktoMother checks permission, runs Verify with mFlagLinkParticipant raised, and shows the link
' dialog. On OK it loads the mother's name and postpartum infants, then copies the matching
' infant's birth and breastfeeding data into the controls. chkMotherOnWIC enables the link button,
' or clears the mother fields on the participant. ShowPostpartumInfants makes sure the Postpartum
' objects exist, opens the infants dialog, takes the participant back from it and then climbs the
' parent chain so the host form refreshes its folder menus.
#Region " Imports "
Imports Wic.Windows.FoodInstruments
Imports WIC.Participant
Imports DRALENIA.BPDS.Windows
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.Windows.Reporting.BarcodeServices
Imports System.IO.Path
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports WIC.Windows.Calendar
Imports Infragistics.Win.UltraWinSchedule


#End Region
Partial Public Class ctlHealthInformation
    Inherits ctlParticipantControlBase


#Region " Events "

    ''' <summary>
    ''' The wait cursor is set before the Try so that the Finally always restores it, and the
    ''' Finally always disposes the dialog, whichever branch ran.
    ''' </summary>
    Public Sub LinktoMother(ByVal sender As Object, ByVal e As EventArgs) Handles btnLinkedParticipant.Click
        Cursor = Cursors.WaitCursor
        Dim frmLinkedParticipant As New frmLinkedParticipant
        Try

            ' Linking needs change access to postpartum data. Without it, a message is shown by
            ' putting one resource string into the #MSG# placeholder of another, and no dialog
            ' opens.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ChangeAccess, FeatureTypeEnum.PostPartumData) = False Then
                MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", mResourceManager.GetString(5040D)), MsgBoxStyle.Exclamation, Text)
            Else

                ' The flag is raised only for the duration of Verify. If Verify throws a
                ' FormVerificationException, control jumps to the Catch and the Finally lowers the
                ' flag, so it is never left True.
                mFlagLinkParticipant = True
                Verify(False)

                mFlagLinkParticipant = False


                With frmLinkedParticipant
                    ' The dialog is seeded with the current mother id and the date from
                    ' uccMotherBirthDate. On OK both values are read back from the dialog and
                    ' written to the control and the participant.
                    .StateWicId = mParticipant.Child.MotherStateWicId
                    .DateOfBirth = CType(uccMotherBirthDate, UltraCalendarCombo).Value
                    .LinkType = frmLinkedParticipant.LinkTypeEnum.lteChildToMother
                    .Participant = mParticipant
                    Dim mem As Member
                    Dim sb As System.Text.StringBuilder
                    Dim infantsBornFromThisPregnency As PostPartumInfants
                    Dim infant As PostPartumInfant

                    If .ShowDialog = DialogResult.OK Then
                        CType(uccMotherBirthDate, UltraCalendarCombo).Value = .DateOfBirth
                        mParticipant.Child.MotherStateWicId = .StateWicId
                        mem = New Member
                        ' The mother's name is built from the member that the service returns for
                        ' the id chosen in the dialog.
                        mem = Instance.ParticipantServicesAgent().GetMember(.StateWicId)

                        sb = New System.Text.StringBuilder
                        With sb
                            .Append(mem.FirstName)
                            .Append(" ")
                            ' The middle initial is followed by a period only when present:
                            ' "First", "M", "Last" gives "First M. Last", and an empty initial
                            ' gives "First Last".
                            .Append(IIf(mem.MiddleInitial = String.Empty, "", mem.MiddleInitial & ". "))
                            .Append(mem.LastName)
                        End With

                        lblMotherNameValue.Text = sb.ToString()
                        lblMotherStateWicIdValue.Text = .StateWicId
                        mem = Nothing
                        sb = Nothing

                        infantsBornFromThisPregnency = New PostPartumInfants
                        ' Infants are fetched by the mother's StateWicId. The first and third
                        ' arguments are passed as 0 and an empty string.
                        infantsBornFromThisPregnency = Instance.ParticipantServicesAgent().GetPostpartumInfants(0, .StateWicId, "")

                        'Need to get the ActualDelivery date First from PP Object and 
                        'Date of Birth from Parent

                        If IsNothing(infantsBornFromThisPregnency) OrElse infantsBornFromThisPregnency.Count = 0 Then
                            ' When the mother has no postpartum infants, the link is shown as
                            ' one-way and the user is told.
                            MsgBox(mResourceManager.GetString(10535D), MsgBoxStyle.Information, Text)
                            grpWICInfo.Text = StateWICInformationOneWayLink
                        Else
                            Dim participantFilter As New Filters
                            ' The filter matches this child's StateWicId. If the mother's infant
                            ' list contains it, the link goes both ways, otherwise it is one-way.
                            participantFilter.Add(New Filter("StateWicId", OperatorType.Equal, mParticipant.Member.StateWicId), ComparerType.And)
                            If infantsBornFromThisPregnency.Contains(participantFilter) Then
                                grpWICInfo.Text = StateWICInformationTwoWayLink
                            Else
                                grpWICInfo.Text = StateWICInformationOneWayLink
                            End If

                            Dim parti As New WIC.Participant.Participant

                            ' MotherStateWicId was just set from the dialog, so this fetches the
                            ' newly linked mother. An empty id skips the copying of birth data.
                            If mParticipant.Child.MotherStateWicId <> "" Then
                                parti = Instance.ParticipantServicesAgent().GetParticipant(mParticipant.Child.MotherStateWicId)

                                If IsNothing(parti.Postpartum) = False Then
                                    For Each infant In infantsBornFromThisPregnency
                                        ' An infant is used only when the child's birth date
                                        ' equals the mother's actual delivery date and the
                                        ' infant's id is this participant's. Dates are compared as
                                        ' short-date strings, so the time of day is ignored. Only
                                        ' the first match is copied, because of the Exit For.
                                        If mParticipant.Member.DateOfBirth.ToShortDateString = parti.Postpartum.ActualDeliveryDate.ToShortDateString AndAlso mParticipant.StateWicId = infant.StateWicId Then
                                            GetMotherGestationalInfo()

                                            chkUnknownBirthCriteria.Checked = mParticipant.Child.BirthInfoUnknown

                                            ' Zero pounds and zero ounces together mean no weight
                                            ' was recorded, so the fields are blanked rather than
                                            ' showing 0.
                                            If infant.WeightPounds = 0 AndAlso infant.WeightOunces = 0 Then
                                                umeBirthWeightLbs.Text = String.Empty
                                                umeBirthWeightOzs.Text = String.Empty
                                            Else
                                                umeBirthWeightLbs.Text = infant.WeightPounds
                                                umeBirthWeightOzs.Text = infant.WeightOunces
                                            End If

                                            ' The same rule applies to length: zero inches and
                                            ' zero eighths blank both fields.
                                            If infant.LengthInches = 0 AndAlso infant.LengthEighths = 0 Then
                                                umeBirthHeightIn.Text = String.Empty
                                                umeBirthHeight8ths.Text = String.Empty
                                            Else
                                                umeBirthHeightIn.Text = infant.LengthInches
                                                umeBirthHeight8ths.Text = infant.LengthEighths
                                            End If

                                            chkPrematureBirthPP.Checked = parti.Postpartum.WasPrematureBirth

                                            Dim days, remainder, weeks As Integer

                                            ' Gestation is whole weeks from LMP start to delivery,
                                            ' and the remainder is dropped. 280 days gives 40
                                            ' weeks; 275 days gives 39 weeks with 2 days
                                            ' discarded.
                                            days = DateDiff(DateInterval.Day, parti.Postpartum.LmpStartDate, parti.Postpartum.ActualDeliveryDate)
                                            weeks = System.Math.DivRem(days, 7, remainder)

                                            ' Fewer than 7 days, or an LMP after delivery, gives
                                            ' zero or negative weeks, and the field is then left
                                            ' as it was.
                                            If weeks > 0 Then
                                                umeGestationWeeks.Text = weeks.ToString
                                            End If

                                            cboBirthingFacility.SelectedValue = parti.Postpartum.HealthFacilityId

                                            ' The three radio buttons are set independently from
                                            ' the Y, N and U codes. Any other code leaves all
                                            ' three unchecked.
                                            If infant.HasEverBeenBreastfed = "Y" Then
                                                radEverBreastFedYes.Checked = True
                                            Else
                                                radEverBreastFedYes.Checked = False
                                            End If
                                            If infant.HasEverBeenBreastfed = "N" Then
                                                radEverBreastFedNo.Checked = True
                                            Else
                                                radEverBreastFedNo.Checked = False
                                            End If
                                            If infant.HasEverBeenBreastfed = "U" Then
                                                radEverBreastFedUnknown.Checked = True
                                            Else
                                                radEverBreastFedUnknown.Checked = False
                                            End If

                                            If infant.IsCurrentlyBreastfed = True Then
                                                chkBreastfeedingNow.Checked = True
                                            Else
                                                chkBreastfeedingNow.Checked = False
                                            End If

                                            ' The code is trimmed so that it matches the combo's
                                            ' value list.
                                            cboBreastfeedamount.SelectedValue = infant.AmountBreastfeedingCode.Trim


                                            ' Each date is formatted as MM/dd/yyyy and parsed back
                                            ' with CDate under the current culture, which drops
                                            ' the time portion before it reaches the calendar
                                            ' control.
                                            uccDateBreastfeedingVerified.Value = CDate(Format(infant.BreastfeedingVerifiedDate, "MM/dd/yyyy"))

                                            uccBreastfeedStartDate.Value = CDate(Format(infant.BreastfeedingBeganDate, "MM/dd/yyyy"))
                                            uccBreastfeedEndDate.Value = CDate(Format(infant.BreastfeedingEndDate, "MM/dd/yyyy"))
                                            uccDateSupplementalFeedingBegan.Value = CDate(Format(infant.SupplementalFeedBeganDate, "MM/dd/yyyy"))
                                            lstBreastfeedReasonsStopped.SelectedValue = infant.StoppedBreastfeedingReasonCode

                                            Exit For
                                        End If
                                    Next
                                End If
                            End If
                            parti = Nothing

                        End If
                    Else
                        ' On any result other than OK, the participant is left unchanged. The
                        ' dialog is disposed here and again in the Finally.
                        CType(frmLinkedParticipant, Form).Dispose()
                    End If
                End With
            End If
            ' Runs on every path that reaches it, including the denied-permission and cancel
            ' paths.
            GetMotherGestationalInfo()
        Catch exp As FormVerificationException
            ' Only verification failures are handled here. Other exceptions pass up to the caller
            ' after the Finally runs.
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(exp, Me.ParentForm.Text)
        Finally
            mFlagLinkParticipant = False
            CType(frmLinkedParticipant, Form).Dispose()
            frmLinkedParticipant = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Acts only for child or infant status codes; for any other status, checking or unchecking
    ''' does nothing.
    ''' </summary>
    Private Sub chkMotherOnWIC_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkMotherOnWic.CheckedChanged
        Try
            If mWicStatusCode = Enums.WicStatusCode.Child OrElse mWicStatusCode = Enums.WicStatusCode.Infant Then
                If chkMotherOnWic.Checked = True Then
                    ' The link button follows the check box only while the check box itself is
                    ' enabled.
                    If Me.chkMotherOnWic.Enabled = True Then
                        btnLinkedParticipant.Enabled = True
                    End If


                    ' An existing link is displayed from the mother name fields already held on
                    ' the member, without a service call.
                    If mParticipant.Child.MotherStateWicId.Length > 0 Then

                        lblMotherStateWicIdValue.Text = mParticipant.Child.MotherStateWicId


                        Dim motherName As New System.Text.StringBuilder
                        With motherName
                            .Append(mParticipant.Member.MotherFirstName)
                            .Append(" ")
                            .Append(IIf(mParticipant.Member.MotherMiddleInitial = String.Empty, "", mParticipant.Member.MotherMiddleInitial & ". "))
                            .Append(mParticipant.Member.MotherLastName)
                        End With

                        lblMotherNameValue.Text = motherName.ToString()
                        motherName = Nothing
                    End If
                Else    'If chkMotherOnWic.Checked = False
                    ' Checked is already False here. Assigning the same value raises no second
                    ' CheckedChanged.
                    chkMotherOnWic.Checked = False
                    lblMotherStateWicIdValue.Text = NotApplicableText
                    lblMotherNameValue.Text = NotApplicableText
                    btnLinkedParticipant.Enabled = False
                    ' Unchecking removes the stored link and the mother's name from the
                    ' participant objects, not only from the labels.
                    If mParticipant.Child.MotherStateWicId <> String.Empty Then mParticipant.Child.MotherStateWicId = String.Empty
                    If mParticipant.Member.MotherFirstName <> String.Empty Then mParticipant.Member.MotherFirstName = String.Empty
                    If mParticipant.Member.MotherLastName <> String.Empty Then mParticipant.Member.MotherLastName = String.Empty
                    If mParticipant.Member.MotherMiddleInitial <> String.Empty Then mParticipant.Member.MotherMiddleInitial = String.Empty
                End If

            End If


        Catch ex As Exception
            ' ParentForm must be a DRALENIA.BPDS.Windows.Forms.Form for this cast to succeed.
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' When the dropdown opens on an empty date, the business rule can default it to the
    ''' participant's birth date. Any exception here is silently ignored.
    ''' </summary>
    Private Sub uccDateSupplementalFeedingBegan_AfterDropDown(ByVal sender As Object, ByVal e As EventArgs) Handles uccDateSupplementalFeedingBegan.AfterDropDown
        Try
            If uccDateSupplementalFeedingBegan.Value Is DBNull.Value Then
                If BusinessRules.GetSetStartDateToDOB() Then
                    uccDateSupplementalFeedingBegan.Value = CDate(Format(mParticipant.Member.DateOfBirth, "MM/dd/yyyy"))
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same defaulting rule as for the supplemental feeding date, applied to the breastfeeding
    ''' start date.
    ''' </summary>
    Private Sub uccBreastfeedStartDate_AfterDropDown(ByVal sender As Object, ByVal e As EventArgs) Handles uccBreastfeedStartDate.AfterDropDown
        Try
            If uccBreastfeedStartDate.Value Is System.DBNull.Value Then
                If BusinessRules.GetSetStartDateToDOB() Then
                    uccBreastfeedStartDate.Value = CDate(Format(mParticipant.Member.DateOfBirth, "MM/dd/yyyy"))
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared click handler: selecting the whole mask lets typed digits replace the value. The
    ''' GotFocus handlers below do the same for keyboard focus.
    ''' </summary>
    Private Sub SelectAllonClick(ByVal sender As Object, ByVal e As EventArgs) Handles umeBirthWeightLbs.Click, umeBirthWeightOzs.Click, umeBirthHeightIn.Click, umeBirthHeight8ths.Click
        Dim temp As UltraMaskedEditControl
        temp = CType(sender, UltraMaskedEditControl)
        temp.SelectAll()
    End Sub

    Private Sub umeBirthHeight8ths_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles umeBirthHeight8ths.GotFocus
        umeBirthHeight8ths.SelectAll()
    End Sub

    Private Sub umeBirthHeightIn_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles umeBirthHeightIn.GotFocus
        umeBirthHeightIn.SelectAll()
    End Sub

    Private Sub umeBirthWeightLbs_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles umeBirthWeightLbs.GotFocus
        umeBirthWeightLbs.SelectAll()
    End Sub

    Private Sub umeBirthWeightOzs_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles umeBirthWeightOzs.GotFocus
        umeBirthWeightOzs.SelectAll()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached with AddHandler.
    ''' </summary>
    Private Sub umeGestationWeeks_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        umeGestationWeeks.SelectAll()
    End Sub

    ''' <summary>
    ''' Reacts only while the check box is enabled. Checking enables the verified date and sets it
    ''' to today; unchecking clears and disables it.
    ''' </summary>
    Private Sub chkRequiresFoodPkg3Child_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkRequiresFoodPkg3Child.CheckedChanged
        If chkRequiresFoodPkg3Child.Enabled Then
            uccFoodPkg3VerifiedChild.Enabled = chkRequiresFoodPkg3Child.Checked

            If chkRequiresFoodPkg3Child.Checked = False Then
                uccFoodPkg3VerifiedChild.Value = ""
            Else
                uccFoodPkg3VerifiedChild.Value = Date.Today
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unknown birth criteria disable and blank every birth measurement and the facility.
    ''' Unchecking re-enables them but does not restore the earlier values.
    ''' </summary>
    Private Sub chkUnknownBirthCriteria_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkUnknownBirthCriteria.CheckedChanged
        If chkUnknownBirthCriteria.Checked = True Then
            umeBirthWeightLbs.Enabled = False
            umeBirthWeightOzs.Enabled = False
            umeBirthHeightIn.Enabled = False
            umeBirthHeight8ths.Enabled = False
            umeGestationWeeks.Enabled = False
            cboBirthFacility.Enabled = False

            umeBirthWeightLbs.Text = String.Empty
            umeBirthWeightOzs.Text = String.Empty
            umeBirthHeightIn.Text = String.Empty
            umeBirthHeight8ths.Text = String.Empty
            umeGestationWeeks.Text = String.Empty
            cboBirthFacility.SelectedIndex = -1

            ' The check box stays enabled when there is no certification or the certification is
            ' not pending.
            If mParticipant.Certification Is Nothing OrElse mParticipant.Certification.IsPending = False Then
                chkUnknownBirthCriteria.Enabled = True
            End If
        Else
            umeBirthWeightLbs.Enabled = True
            umeBirthWeightOzs.Enabled = True
            umeBirthHeightIn.Enabled = True
            umeBirthHeight8ths.Enabled = True
            umeGestationWeeks.Enabled = True
            cboBirthFacility.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A disabled look is detected by colors, not by Enabled, so the list still receives clicks. In
    ''' that state each click is undone by reselecting the remembered indices. When the list looks
    ''' enabled, the remembered set mirrors the selection.
    ''' </summary>
    Private Sub lstBreastfeedReasonsStopped_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstBreastfeedReasonsStopped.SelectedIndexChanged
        Dim topIndex As Integer
        ' check if listbox is disabled 
        If lstBreastfeedReasonsStopped.BackColor = mDisabledBackColor And lstBreastfeedReasonsStopped.ForeColor = mDisabledForeColor Then
            ' With nothing remembered, a click on the disabled-looking list is left as made.
            If mBFReasonsStopped.Count > 0 Then
                ' TopIndex is saved because reselecting items can scroll the list. Restoring it
                ' afterwards keeps the user's view.
                topIndex = lstBreastfeedReasonsStopped.TopIndex  ' first get the top index
                ' The handler is detached so that SetSelected does not re-enter this method for
                ' each item, and it is reattached after the loop.
                RemoveHandler lstBreastfeedReasonsStopped.SelectedIndexChanged, AddressOf Me.lstBreastfeedReasonsStopped_SelectedIndexChanged
                With lstBreastfeedReasonsStopped
                    .ClearSelected()          ' de-select all list boxes
                    .ClearSelected()           ' deselect all list boxes
                    Dim index As Integer
                    For Each index In mBFReasonsStopped    ' select the item based on the memory object populated by the last edit if any
                        .SetSelected(index, True)
                    Next
                    .TopIndex = topIndex ' now set view the view
                End With
                AddHandler lstBreastfeedReasonsStopped.SelectedIndexChanged, AddressOf Me.lstBreastfeedReasonsStopped_SelectedIndexChanged
            End If
        Else 'lstBreastfeedReasonsStopped is Enabled
            ' Clearing every selection leaves the remembered set unchanged, because it is replaced
            ' only when at least one item is selected.
            If lstBreastfeedReasonsStopped.SelectedIndices.Count > 0 Then
                mBFReasonsStopped.Clear()
                Dim index As Integer
                For Each index In lstBreastfeedReasonsStopped.SelectedIndices
                    mBFReasonsStopped.Add(index)
                Next
            End If
        End If
    End Sub

    Private Sub umePrePregnancyHeight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles umePrePregnancyHeight.Click
        umePrePregnancyHeight.SelectAll()
    End Sub

    Private Sub btnInfantsBornFromThisPregnancy_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles btnInfantsBornFromThisPregnancy.GotFocus
        ' True only between this button's GotFocus and LostFocus events.
        mIBPButtonFocus = True
    End Sub

    Private Sub btnInfantsBornFromThisPregnancy_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles btnInfantsBornFromThisPregnancy.LostFocus
        mIBPButtonFocus = False
    End Sub

    Private Sub uccExpectedDeliveryDate_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles uccExpectedDeliveryDate.Leave
        ' DBNull, Date.MinValue and text that is not a date are skipped, so the LMP field keeps
        ' its value.
        If Not uccExpectedDeliveryDate.Value Is DBNull.Value AndAlso Not uccExpectedDeliveryDate.Value = Date.MinValue AndAlso IsDate(uccExpectedDeliveryDate.Value) Then
            ' LMP start is 280 days (40 weeks of 7) before the expected delivery date, stored as
            ' MM/dd/yyyy text, and age at conception is then recalculated from it.
            uccLMPStartDate.Value = Format(CType(uccExpectedDeliveryDate.Value, Date).AddDays(-280), "MM/dd/yyyy")
            CalculateAgeAtConception()
        End If
    End Sub

    Private Sub uccExpectedDeliveryPostpartum_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles uccExpectedDeliveryPostpartum.Leave

        If Not uccExpectedDeliveryPostpartum.Value Is DBNull.Value AndAlso Not uccExpectedDeliveryPostpartum.Value = Date.MinValue AndAlso IsDate(uccExpectedDeliveryPostpartum.Value) Then
            ' Same 280-day rule for the postpartum fields, but age at conception is not
            ' recalculated here.
            uccLMPStartDatePostpartum.Value = Format(CType(uccExpectedDeliveryPostpartum.Value, Date).AddDays(-280), "MM/dd/yyyy")
        End If
    End Sub


    Private Sub chkHasNotYetReceivedPrenatalCare_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkHasNotYetReceivedPrenatalCare.CheckedChanged
        ' If the Not Completed checkbox is checked, the Date picker should be
        ' disabled, and BLANKED OUT!
        If chkHasNotYetReceivedPrenatalCare.Checked = True Then
            ' Checking blanks and disables the date. Unchecking only re-enables it and does not
            ' restore the text.
            umeDatePrenatalCareBegan.Text = String.Empty
            umeDatePrenatalCareBegan.Enabled = False
        Else
            umeDatePrenatalCareBegan.Enabled = True
        End If
    End Sub

    Private Sub chkDidNotRecPrenatalCarePP_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDidNotRecPrenatalCarePP.CheckedChanged
        ' If the Not Completed checkbox is checked, the Date picker should be
        ' disabled, and BLANKED OUT!
        If chkDidNotRecPrenatalCarePP.Checked = True Then
            ' Same rule as for the prenatal care date above, applied to the postpartum fields.
            umeDatePrenatalCareBeganPP.Text = String.Empty
            umeDatePrenatalCareBeganPP.Enabled = False
        Else
            umeDatePrenatalCareBeganPP.Enabled = True
        End If
    End Sub


    Public Sub ShowPostpartumInfants(ByVal sender As Object, ByVal e As EventArgs) Handles btnInfantsBornFromThisPregnancy.Click
        Dim infants As frmInfantsBornFromThisPregnancy
        Try
            ' An actual delivery date is required, because it is copied into Postpartum and passed
            ' to the dialog. Without one, the user is told and nothing else happens.
            If uccActualDeliveryDate.Value Is DBNull.Value OrElse uccActualDeliveryDate.Text.Trim.Length = 0 Then
                MsgBox(mResourceManager.GetString(10077D), MsgBoxStyle.OkOnly, MessageCaption)
                Exit Sub
            End If

            ' Missing Postpartum or infant objects are created so that the dialog always receives
            ' non-null collections. A new Postpartum takes the participant's StateWicId.
            If mParticipant.Postpartum Is Nothing Then
                mParticipant.Postpartum = New Postpartum
                mParticipant.Postpartum.StateWicId = mParticipant.StateWicId
            End If

            If mParticipant.PostPartumInfants Is Nothing Then
                mParticipant.PostPartumInfants = New PostPartumInfants
            End If

            infants = New frmInfantsBornFromThisPregnancy
            ' The delivery date is parsed from the control's Text, not from its Value.
            mParticipant.Postpartum.ActualDeliveryDate = CType(uccActualDeliveryDate.Text, Date)

            With infants
                .Participant = mParticipant
                .IsInCGSMode = (Me.Mode = ctlParticipantControlBase.ModeEnum.CertGuidedScript)
                ' The check at the top means Value is never DBNull here, so breastfeeding and
                ' non-breastfeeding participants always get an editable dialog. Every other status
                ' follows this control's IsViewOnly.
                Select Case mParticipant.Member.WicStatusCode
                    Case Wic.Common.Enums.WicStatusCode.BreastFeeding, Wic.Common.Enums.WicStatusCode.NonBreastFeeding
                        If uccActualDeliveryDate.Value IsNot DBNull.Value Then
                            .IsViewOnly = False
                        Else
                            .IsViewOnly = Me.IsViewOnly
                        End If
                    Case Else
                        .IsViewOnly = Me.IsViewOnly
                End Select
                ' Any application mode other than LocalAgency opens the dialog in state-office
                ' view-only mode.
                .IsStateOfficeViewOnlyMode = Not (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.LocalAgency)
                .ActualDeliveryDate = mParticipant.Postpartum.ActualDeliveryDate
                .ShowDialog()
            End With

            ' The participant returned by the dialog replaces mParticipant whatever button closed
            ' the dialog.
            mParticipant = infants.Participant
            mParticipant.Member.InvokedByCGS = (Me.Mode = ctlParticipantControlBase.ModeEnum.CertGuidedScript)

            CType(infants, Form).Dispose()

            'Refresh the left nav.
            RefreshFolderMenus(Me.Parent)
        Catch wex As Net.WebException
            ' Network failures go to the host form. Verification failures are only appended to
            ' mBrokenRules.
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(wex, ParentForm.Text)
        Catch exp As DRALENIA.BPDS.FormVerificationException
            mBrokenRules.Add(exp.BrokenRules)
        End Try
    End Sub

    'Recurses parent controls until the form is reached. Then refreshes the folder menus on the form.
    Private Sub RefreshFolderMenus(ByVal control As Object)
        ' Reaching a Nothing parent ends the walk without refreshing anything.
        If control Is Nothing Then
            Exit Sub
        End If

        ' The walk stops at the first ancestor of the DRALENIA form type. Parent is read
        ' late-bound because the argument is typed Object.
        If TypeOf control Is DRALENIA.BPDS.Windows.Forms.Form Then
            CType(control, DRALENIA.BPDS.Windows.Forms.Form).HandleRequestFromChild()
        Else
            Me.RefreshFolderMenus(control.Parent)
        End If
    End Sub

End Class
