' Loads a linked participant's child record into the add-infant form, checks that it may be linked
' to the current mother, and writes the form back into the participant before saving.
' AddChildInformation fetches the child, member and breastfeeding stop reasons for the dialog's
' StateWicId and collects problems in mBrokenRules. With no problems it fills the controls and
' calls Verify; otherwise it throws a FormVerificationException carrying those rules.
' SaveAddInfantInfo always calls AddInfant, then either AddChild or DeletePreviousLink depending
' on the infant-on-WIC box, and finally saves mParticipant through the participant service.
' AddChild links the child to this mother, copies the form's measurements, feeding answers and
' dates into mSelectedInfant.Child, and rebuilds the stop reasons held for that StateWicId.
Partial Public Class frmAddInfantInfo
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Members "

#End Region

#Region " Controls "

#End Region

#Region "Private Subs"
    Private Sub AddChildInformation()
        Try
            ' When the linked-participant dialog returned no StateWicId, nothing is fetched, no
            ' control changes and no exception is raised.
            If Not mDlgLinkedParticipant.StateWicId Is Nothing Then
                mSelectedInfant.Child = ServiceAgents.Instance.ParticipantServicesAgent.GetChild(mDlgLinkedParticipant.StateWicId)
                mSelectedInfant.Member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(mDlgLinkedParticipant.StateWicId)
                mSelectedInfant.ChildBfStopReasons = ServiceAgents.Instance.ParticipantServicesAgent.GetChildBfStopReasons(mDlgLinkedParticipant.StateWicId)
                Dim objResMgr As New WIC.Common.ResourceManager
                ' The rule list is emptied on every run, so rules from an earlier selection cannot
                ' block this one.
                mBrokenRules.Clear()
                If Not mSelectedInfant.Child Is Nothing Then
                    'First Rule, Child Selected cannot be another Mother's Infant
                    If mSelectedInfant.Child.MotherStateWicId <> String.Empty AndAlso mSelectedInfant.Child.MotherStateWicId <> _
                      mParticipant.StateWicId Then

                        ' For status "I" every lowercase "child" in resource text 10084 becomes
                        ' "infant"; String.Replace is case-sensitive, so a capitalised "Child" is
                        ' left as it is.
                        If mSelectedInfant.Member.WicStatusCode = "I" Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objResMgr.GetString(10084D).Replace("child", "infant"), "", "LinkedParticipant")
                        Else
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objResMgr.GetString(10084D), "", "LinkedParticipant")
                        End If

                    End If

                    'Cannot add a Child to me, that already exists in my PostPartumInfantCollection
                    For Each objInfant As WIC.Participant.PostPartumInfant In mParticipant.PostPartumInfants
                        ' A duplicate counts only while the name label does not read
                        ' NotApplicable, and Exit For keeps it to at most one such rule per run.
                        If objInfant.StateWicId = mSelectedInfant.Child.StateWicId AndAlso _
                          Me.lblStateWICNMVal.Text.Trim <> NotApplicable Then
                            If mSelectedInfant.Member.WicStatusCode = "I" Then
                                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objResMgr.GetString(10085D).Replace("child", "infant"), "", "LinkedParticipant")
                            Else
                                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objResMgr.GetString(10085D), "", "LinkedParticipant")
                            End If
                            Exit For
                        End If
                    Next
                Else
                    ' A missing child record is itself an error, so the fill branch below is
                    ' skipped and the exception is thrown instead.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected participant has no child record.", "", "LinkedParticipant")
                End If

                If mBrokenRules.Count() = 0 Then

                    ' mLoading stays True while the controls are set and is reset before Verify
                    ' runs.
                    mLoading = True

                    lblStateWICIDVal.Text = mDlgLinkedParticipant.StateWicId
                    chkInfantOnWIC.Checked = True

                    Dim objFullName As New System.Text.StringBuilder
                    With objFullName
                        .Append(mSelectedInfant.Member.FirstName)
                        .Append(" ")
                        ' Example: first "Ann", middle "B", last "Lee" gives "Ann B. Lee"; an
                        ' empty middle initial gives "Ann Lee".
                        .Append(IIf(mSelectedInfant.Member.MiddleInitial = String.Empty, "", mSelectedInfant.Member.MiddleInitial + ". "))
                        .Append(mSelectedInfant.Member.LastName)
                    End With

                    lblStateWICNMVal.Text = objFullName.ToString
                    objFullName = Nothing


                    'Member Data
                    cboGender.SelectedValue = mSelectedInfant.Member.GenderCode
                    umeBirthHeightIn.Text = mSelectedInfant.Child.LengthInches.ToString
                    umeBirthHeight8ths.Text = mSelectedInfant.Child.LengthEighths.ToString
                    umeBirthWeightLbs.Text = mSelectedInfant.Child.WeightPounds.ToString
                    umeBirthWeightOzs.Text = mSelectedInfant.Child.WeightOunces.ToString

                    ' A code other than Y, N or U leaves all three radio buttons as they were.
                    Select Case mSelectedInfant.Child.HasEverBreastfed

                        Case "Y"

                            radEverBreastFedYes.Checked = True

                        Case "N"

                            radEverBreastFedNo.Checked = True

                        Case "U"

                            radEverBreastFedUnknown.Checked = True

                    End Select

                    If mSelectedInfant.Child.IsCurrentlyBreastfed Then
                        chkBreastfeedingNow.Checked = True
                    Else
                        chkBreastfeedingNow.Checked = False
                    End If

                    ' Each date is pushed only when IsDate accepts it; otherwise the calendar
                    ' keeps whatever value it already had.
                    If IsDate(mSelectedInfant.Child.BreastfeedingBeganDate) Then
                        uccBreastfeedingBeganDate.Value = mSelectedInfant.Child.BreastfeedingBeganDate
                    End If

                    If IsDate(mSelectedInfant.Child.BfVerifiedDate) Then
                        uccBreastfeedingVerifiedDate.Value = mSelectedInfant.Child.BfVerifiedDate
                    End If

                    If IsDate(mSelectedInfant.Child.BreastfeedingEndDate) Then
                        uccBreastfeedingEndDate.Value = mSelectedInfant.Child.BreastfeedingEndDate
                    End If

                    If mSelectedInfant.Child.AmountBreastfeedingCode <> String.Empty Then
                        cboBreastfeedAmount.SelectedValue = mSelectedInfant.Child.AmountBreastfeedingCode
                    End If

                    If IsDate(mSelectedInfant.Child.SupplementalFeedingBeganDate) Then
                        uccDateOfSupplementalFeeding.Value = mSelectedInfant.Child.SupplementalFeedingBeganDate
                    End If

                    ' Only a solids date later than Date.MinValue is shown, and only then is its
                    ' calendar enabled here.
                    If mSelectedInfant.Child.SolidsIntroducedDate > Date.MinValue Then
                        uccDateSolidsIntroduced.Enabled = True
                        uccDateSolidsIntroduced.Value = mSelectedInfant.Child.SolidsIntroducedDate
                    End If
                    ' The list is enabled only when the participant holds a stop-reason
                    ' collection; each loaded reason code is then assigned to SelectedValue in
                    ' turn.
                    If Not mParticipant.ChildBfStoppedReasons Is Nothing Then
                        lstBreastfeedReasonStopped.Enabled = True
                        For intIndex As Integer = 0 To mSelectedInfant.ChildBfStopReasons.Count - 1
                            lstBreastfeedReasonStopped.SelectedValue = mSelectedInfant.ChildBfStopReasons.Item(intIndex).StoppedBreastfeedingReasonCode
                        Next
                    End If

                    mLoading = False
                    mFlag = True

                    ' Verify runs last, after mLoading is back to False.
                    Verify()
                Else
                    Throw (New DRALENIA.BPDS.FormVerificationException(mBrokenRules))
                End If

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub SaveAddInfantInfo()

        Try
            If chkInfantOnWIC.Checked Then
                AddInfant()
                AddChild()

            Else
                'Save the infant info but remove the link if exists

                AddInfant()

                ' Unchecked infants are saved without a link; an existing link is removed only
                ' when a member with a non-empty StateWicId was loaded.
                If Not mSelectedInfant.Member Is Nothing AndAlso mSelectedInfant.Member.StateWicId <> String.Empty Then

                    DeletePreviousLink()

                End If

            End If

            ' mParticipant is replaced by the object the service returns, so later code works on
            ' the saved instance.
            mParticipant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(mParticipant)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Called from SaveAddInfantInfo only while chkInfantOnWIC is checked, so from there the
    ''' removal below depends on the mother id alone.
    ''' </summary>
    Private Sub AddChild()
        Dim objChildBfStopReason As New WIC.Participant.ChildBfStopReason
        Try
            'Delete Previous Link to Participant, if it exists.
            If Me.chkInfantOnWIC.Checked = False Or Not mSelectedInfant.Child.MotherStateWicId = mParticipant.StateWicId Then
                DeletePreviousLink()
            End If

            'If MotherStateWicId is Not the WicId add the Link.
            If mSelectedInfant.Child.MotherStateWicId <> mParticipant.StateWicId Then
                ' The child is moved to this mother, and the shown StateWicId is copied to Infant
                ' as well.
                mSelectedInfant.Child.MotherStateWicId = mParticipant.StateWicId

                Infant.StateWicId = Me.lblStateWICIDVal.Text
            End If

            'If Child belongs to Participant
            If mSelectedInfant.Child.MotherStateWicId = mParticipant.StateWicId Then
                With mSelectedInfant.Child
                    If lblStateWICIDVal.Text.Trim <> "" Then .StateWicId = Me.lblStateWICIDVal.Text.Trim
                    ' Each measurement is written only when its box is enabled and not blank;
                    ' CType throws for text such as "abc", and the exception goes up to the
                    ' caller.
                    If umeBirthWeightLbs.Enabled And Not umeBirthWeightLbs.Text.Trim = "" Then .WeightPounds = CType(umeBirthWeightLbs.Text, Integer)

                    If umeBirthWeightOzs.Enabled And Not umeBirthWeightOzs.Text.Trim = "" Then .WeightOunces = CType(umeBirthWeightOzs.Text, Integer)
                    If umeBirthHeightIn.Enabled And Not umeBirthHeightIn.Text.Trim = "" Then .LengthInches = CType(umeBirthHeightIn.Text, Integer)
                    If umeBirthHeight8ths.Enabled And Not umeBirthHeight8ths.Text.Trim = "" Then .LengthEighths = CType(umeBirthHeight8ths.Text, Integer)
                    ' If no radio button is checked, HasEverBreastfed keeps its loaded value.
                    If radEverBreastFedYes.Checked Then .HasEverBreastfed = "Y"
                    If radEverBreastFedNo.Checked Then .HasEverBreastfed = "N"
                    If radEverBreastFedUnknown.Checked Then .HasEverBreastfed = "U"
                    If chkBreastfeedingNow.Checked Then .IsCurrentlyBreastfed = True Else .IsCurrentlyBreastfed = False
                    ' DBNull means the calendar was cleared, so the date is set to Nothing, which
                    ' for a Date property is Date.MinValue.
                    If Not uccBreastfeedingBeganDate.Value Is DBNull.Value Then
                        .BreastfeedingBeganDate = CDate(uccBreastfeedingBeganDate.Value)
                    Else
                        .BreastfeedingBeganDate = Nothing
                    End If
                    If Not uccBreastfeedingVerifiedDate.Value Is DBNull.Value Then
                        .BfVerifiedDate = CDate(uccBreastfeedingVerifiedDate.Value)
                    Else
                        .BfVerifiedDate = Nothing
                    End If

                    ' With no selection (index -1) the previously loaded amount code is kept.
                    If Not cboBreastfeedAmount.SelectedIndex = -1 Then .AmountBreastfeedingCode = CStr(cboBreastfeedAmount.SelectedValue)

                    If Not uccBreastfeedingEndDate.Value Is DBNull.Value Then
                        .BreastfeedingEndDate = CDate(uccBreastfeedingEndDate.Value)
                    Else
                        .BreastfeedingEndDate = Nothing
                    End If
                    If Not uccDateOfSupplementalFeeding.Value Is DBNull.Value Then
                        .SupplementalFeedingBeganDate = CDate(uccDateOfSupplementalFeeding.Value)
                    Else
                        .SupplementalFeedingBeganDate = Nothing
                    End If
                    ' Nothing, DBNull and blank text all count as no date before CDate is tried.
                    If Not uccDateSolidsIntroduced.Value Is Nothing AndAlso Not uccDateSolidsIntroduced.Value Is DBNull.Value AndAlso Not uccDateSolidsIntroduced.Value.ToString.Trim.Length <= 0 Then
                        .SolidsIntroducedDate = CDate(uccDateSolidsIntroduced.Value)
                    Else
                        .SolidsIntroducedDate = Nothing
                    End If
                    ' The mother's date of birth is copied from the participant's member record.
                    .MotherDateOfBirth = mParticipant.Member.DateOfBirth
                    Dim objMember As New WIC.Participant.Member
                    ' The member is fetched by the child's StateWicId and saved only when it is
                    ' new or has changed properties.
                    objMember = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(.StateWicId)
                    If objMember.IsNew Or objMember.PropertyValuesHaveChanged Then
                        objMember = ServiceAgents.Instance.ParticipantServicesAgent.SaveMember(objMember)
                    End If

                    ' The modify user and time are stamped just before the child is attached to
                    ' the participant.
                    .ModifyUserId = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name
                    .ModifyDate = Now
                End With 'mSelectedInfant.Child

                'save child explaination
                mParticipant.Child = mSelectedInfant.Child

                'Handle Child Breastfeeding Stop Reasons

                'Delete Child Reasons
                Dim objChildResons As New WIC.Participant.ChildBfStopReasons

                ' Stop reasons already held for this infant's StateWicId are found with an equals
                ' filter; each one is deleted through the service and removed from the
                ' participant's collection.
                Dim objFilters As New DRALENIA.BPDS.DataAccess.Filters
                objFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateWicId", DRALENIA.BPDS.DataAccess.OperatorType.Equals, mSelectedInfant.Member.StateWicId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                objChildResons = CType(mParticipant.ChildBfStoppedReasons.Search(objFilters), WIC.Participant.ChildBfStopReasons)

                For Each ObjbfStopReason As WIC.Participant.ChildBfStopReason In objChildResons
                    ServiceAgents.Instance.ParticipantServicesAgent.DeleteChildBfStopReason(ObjbfStopReason)
                    mParticipant.ChildBfStoppedReasons.Remove(ObjbfStopReason)
                Next

                objFilters = Nothing

                ' When the list is enabled and has a selection, the participant's reasons are
                ' cleared and rebuilt from the selected items, each using its ExternalID as the
                ' reason code. With no selection the old reasons stay deleted and none are added.
                If lstBreastfeedReasonStopped.Enabled And lstBreastfeedReasonStopped.SelectedIndex <> -1 Then

                    mParticipant.ChildBfStoppedReasons.Clear()
                    mSelectedInfant.ChildBfStopReasons = New WIC.Participant.ChildBfStopReasons
                    For Each listItem As System.Object In lstBreastfeedReasonStopped.SelectedItems

                        objChildBfStopReason = New WIC.Participant.ChildBfStopReason
                        With objChildBfStopReason
                            .StateWicId = mSelectedInfant.Member.StateWicId
                            .StoppedBreastfeedingReasonCode = CType(listItem, WIC.LocalCache.DictionaryListItem).ExternalID
                        End With

                        mParticipant.ChildBfStoppedReasons.Add(objChildBfStopReason)

                        'add child explaination's reason explaination(s)
                        mSelectedInfant.ChildBfStopReasons.Add(objChildBfStopReason)
                    Next
                End If
            End If

            ' Reached only when no exception was raised; setting DialogResult on a modal form
            ' closes it with OK.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Throw ex
        Finally
            ' The Finally block releases the reason reference whether or not an exception
            ' occurred.
            objChildBfStopReason = Nothing
        End Try

    End Sub

#End Region

End Class
