' Presents a mother's postpartum infants in an editable grid so staff can record the breastfeeding
' changes that go with a change to her WIC category. It then writes those changes to the infant
' records and to each infant's own child and participant records. The caller sets Participant
' before showing the form. Load builds columns whose layout depends on whether her status is
' breastfeeding, binds the infants and fills the display-only cells. OK runs CheckValues and, only
' if it passes, SaveInfants, then sets Result to True and closes; closing with Result still False
' asks the user to confirm. Most methods reach grid cells by position, so the column order built
' in InitializeDataGridView is state they all depend on.
Imports Infragistics.Win.UltraWinGrid
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Public Class frmMothersWicCategoryChange

    ''' <summary>
    ''' Holds the child and participant records fetched for the infant currently being saved, so the
    ''' update steps and the save calls in SaveInfants work on the same pair of objects.
    ''' </summary>
    Private Structure SelectedInfant
        Public Child As Child
        Public Participant As WIC.Participant.Participant
    End Structure


    ''' <summary>
    ''' True only after OK has validated and saved; FormClosing reads it to decide whether to warn
    ''' before closing.
    ''' </summary>
    Private mResult As Boolean
    Public Property Result() As Boolean
        Get
            Return mResult
        End Get
        Set(ByVal value As Boolean)
            mResult = value
        End Set
    End Property

    ''' <summary>
    ''' Mother being edited. It must be assigned before the form loads, because loading, validation
    ''' and saving all read her member record, status code and State WIC ID. Her PostPartumInfants
    ''' are updated in place and stop reasons are appended to her collection.
    ''' </summary>
    Private mParticipant As WIC.Participant.Participant
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal value As WIC.Participant.Participant)
            mParticipant = value
        End Set
    End Property

    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Reused for every infant that has its own State WIC ID; SaveInfants overwrites both parts
    ''' before each save, so nothing carries over from one infant to the next.
    ''' </summary>
    Private mSelectedInfant As SelectedInfant

    ''' <summary>
    ''' Runs for every close, including the Close made by OK. OK sets Result first, so only closes
    ''' without a successful save reach the prompt.
    ''' </summary>
    Private Sub frmMothersWicCategoryChange_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If Not Result Then
            Dim messageBoxResult As DialogResult = _
           MessageBox.Show( _
               "Mother’s WIC category will not change because the breastfeeding changes for her infants were cancelled.  Do you want to continue?", _
               Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            ' Answering No sets Cancel, which keeps the form open so the user can still finish the
            ' changes.
            If messageBoxResult <> System.Windows.Forms.DialogResult.Yes Then e.Cancel = True

        End If
    End Sub

    ''' <summary>
    ''' A failure while building the grid or fetching infants is reported through HandleException
    ''' instead of propagating out of Load.
    ''' </summary>
    Private Sub frmMothersWicCategoryChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            InitializeInterface()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Nothing is written unless CheckValues passes; when it fails it has already shown the errors,
    ''' and the form stays open with Result False.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Try

            If CheckValues() Then

                Me.UseWaitCursor = True
                Me.Cursor = Cursors.WaitCursor
                ' DoEvents lets the wait cursor paint before the save calls, which run on the UI
                ' thread and block it.
                System.Windows.Forms.Application.DoEvents()


                SaveInfants()

                ' Set before Close so FormClosing skips the confirmation. If SaveInfants throws,
                ' this line is never reached, the error is shown and the form stays open.
                Result = True
                Me.Close()

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' Reset in Finally so the cursor returns whether validation failed, the save threw or
            ' the form is closing.
            Me.UseWaitCursor = False
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Unset dates are held as Date.MinValue. The literal #12:00:00 AM# is a time with no date
    ''' part, which is that same value, so such cells show blank instead of a far-past date. Columns
    ''' are matched by name rather than index because the date columns sit at different positions in
    ''' the two layouts.
    ''' </summary>
    Private Sub dgvInfants_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvInfants.CellFormatting
        Try

            If dgvInfants.Columns(e.ColumnIndex).Name = "BreastfeedingVerifiedDate" Or _
            dgvInfants.Columns(e.ColumnIndex).Name = "BreastfeedingBeganDate" Or _
            dgvInfants.Columns(e.ColumnIndex).Name = "BreastfeedingEndDate" Or _
            dgvInfants.Columns(e.ColumnIndex).Name = "SupplementalFeedBeganDate" Or _
            dgvInfants.Columns(e.ColumnIndex).Name = "DateSolidsIntroduced" Then
                If e.Value = #12:00:00 AM# Then

                    e.Value = ""
                End If

            End If
        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Raised when typed input cannot be stored in a cell, such as text in a date column. Failures
    ''' that mention DateTime get a plain message; anything else shows the exception's own text.
    ''' </summary>
    Private Sub dgvInfants_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvInfants.DataError
        Try

            If e.Exception.Message.Contains("DateTime") Then

                MessageBox.Show("The value entered is not a valid date.", Me.Text, MessageBoxButtons.OK)

            Else

                MessageBox.Show(e.Exception.Message, Me.Text, MessageBoxButtons.OK)

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Only the breastfeeding layout has an editable combo, the New BF Amount column, so the
    ''' handler is wired only in that mode. The grid reuses its editing control between cells, so
    ''' the handler is removed before being added; otherwise each edit would attach another copy and
    ''' BfAmtChanging would run several times per change.
    ''' </summary>
    Private Sub dgvInfants_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvInfants.EditingControlShowing
        Try

            If mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding Then
                If TypeOf e.Control Is ComboBox Then
                    Dim amountCombo As ComboBox = e.Control

                    RemoveHandler amountCombo.SelectedIndexChanged, AddressOf BfAmtChanging
                    AddHandler amountCombo.SelectedIndexChanged, AddressOf BfAmtChanging

                End If

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Keeps column 8, the supplemental-feeding date in the breastfeeding layout, consistent with
    ''' the chosen amount. Code 1 clears and locks it. Any other code unlocks it, clearing it only
    ''' when it had been locked, so a date already typed under another amount is kept. CheckValues
    ''' skips read-only cells, so a locked date is never reported as missing.
    ''' </summary>
    Private Sub BfAmtChanging(ByVal sender As Object, ByVal e As EventArgs)

        Dim amountCombo As ComboBox = DirectCast(sender, ComboBox)
        ' Only string values are acted on; any other value type leaves the row unchanged.
        If TypeOf amountCombo.SelectedValue Is String Then
            If amountCombo.SelectedValue = "1" Then

                dgvInfants.CurrentRow.Cells(8).Value = ""
                dgvInfants.CurrentRow.Cells(8).ReadOnly = True

            Else
                If dgvInfants.CurrentRow.Cells(8).ReadOnly = True Then
                    dgvInfants.CurrentRow.Cells(8).ReadOnly = False
                    dgvInfants.CurrentRow.Cells(8).Value = ""
                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' For each of the mother's infants, finds the matching grid row and copies the edited values
    ''' onto that infant. Infants that also have their own State WIC ID get their child and
    ''' participant records loaded, updated and saved. Risk factors and food prescriptions follow
    ''' when the certification and permissions allow it. The mother's own infants and stop reasons
    ''' are only changed in memory on mParticipant.
    ''' </summary>
    Private Sub SaveInfants()
        For Each infant As PostPartumInfant In mParticipant.PostPartumInfants

            For Each dr As DataGridViewRow In dgvInfants.Rows
                ' Rows match on State WIC ID. When the ID is empty several infants can share it,
                ' so the PostPartumId and InfantNumber of the row's bound item decide the match
                ' instead.
                If dr.Cells(1).Value = infant.StateWicId AndAlso _
                (infant.StateWicId <> "" OrElse _
                 (DirectCast(dr.DataBoundItem, PostPartumInfant).PostPartumId = infant.PostPartumId AndAlso _
                  DirectCast(dr.DataBoundItem, PostPartumInfant).InfantNumber = infant.InfantNumber)) Then
                    ' Breastfeeding layout cells: 5 amount, 6 verified, 7 began, 8 supplemental, 9
                    ' solids.
                    If mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding Then
                        infant.HasEverBeenBreastfed = "Y"
                        infant.IsCurrentlyBreastfed = True
                        ' An infant of a breastfeeding mother is current, so any end date is reset
                        ' to Date.MinValue, the value this form treats as unset.
                        infant.BreastfeedingEndDate = Date.MinValue
                        infant.AmountBreastfeedingCode = dr.Cells(5).Value
                        infant.BreastfeedingVerifiedDate = dr.Cells(6).Value
                        infant.BreastfeedingBeganDate = dr.Cells(7).Value
                        infant.SupplementalFeedBeganDate = dr.Cells(8).Value


                        If infant.StateWicId <> "" Then

                            mSelectedInfant.Child = ServiceAgents.Instance.ParticipantServicesAgent.GetChild(infant.StateWicId)

                            mSelectedInfant.Participant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(infant.StateWicId)
                            ' Stop reasons are cleared in both branches before the participant is
                            ' saved.
                            mSelectedInfant.Participant.ChildBfStoppedReasons.Clear()

                            mSelectedInfant.Child.HasEverBreastfed = "Y"
                            mSelectedInfant.Child.IsCurrentlyBreastfed = True
                            mSelectedInfant.Child.BreastfeedingEndDate = Date.MinValue
                            mSelectedInfant.Child.AmountBreastfeedingCode = dr.Cells(5).Value
                            mSelectedInfant.Child.BfVerifiedDate = dr.Cells(6).Value
                            mSelectedInfant.Child.BreastfeedingBeganDate = dr.Cells(7).Value
                            mSelectedInfant.Child.SupplementalFeedingBeganDate = dr.Cells(8).Value
                            mSelectedInfant.Child.SolidsIntroducedDate = dr.Cells(9).Value

                            mSelectedInfant.Child.BreastfeedingEndDate = Date.MinValue


                        End If

                    Else

                        ' Non-breastfeeding layout cells: 6 verified, 7 ended, 8 reason, 9
                        ' supplemental, 10 solids. Amount code 4 is written here, the same code
                        ' CheckValues will not accept as the only amount in breastfeeding mode.
                        infant.HasEverBeenBreastfed = "Y"
                        infant.IsCurrentlyBreastfed = False

                        infant.AmountBreastfeedingCode = "4"
                        infant.BreastfeedingVerifiedDate = dr.Cells(6).Value

                        infant.BreastfeedingEndDate = dr.Cells(7).Value
                        infant.SupplementalFeedBeganDate = dr.Cells(9).Value

                        ' One stop-reason entry is appended to the mother per matched infant,
                        ' keyed by PostpartumId and InfantNumber so it relates back to that
                        ' infant.
                        Dim reason As New PostpartumInfantBfStopReason
                        reason.PostpartumId = infant.PostPartumId
                        reason.InfantNumber = infant.InfantNumber
                        reason.StoppedBreastfeedingReasonCode = dr.Cells(8).Value
                        mParticipant.PostpartumInfantBfStopReasons.Add(reason)


                        If infant.StateWicId <> "" Then

                            mSelectedInfant.Child = ServiceAgents.Instance.ParticipantServicesAgent.GetChild(infant.StateWicId)
                            mSelectedInfant.Participant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(infant.StateWicId)
                            mSelectedInfant.Participant.ChildBfStoppedReasons.Clear()
                            mSelectedInfant.Child.HasEverBreastfed = "Y"
                            mSelectedInfant.Child.IsCurrentlyBreastfed = False
                            mSelectedInfant.Child.AmountBreastfeedingCode = "4"
                            mSelectedInfant.Child.BfVerifiedDate = dr.Cells(6).Value
                            mSelectedInfant.Child.BreastfeedingEndDate = dr.Cells(7).Value
                            mSelectedInfant.Child.SupplementalFeedingBeganDate = dr.Cells(9).Value
                            mSelectedInfant.Child.SolidsIntroducedDate = dr.Cells(10).Value

                        End If

                    End If

                    ' The save runs after either branch. Both branches load the child and
                    ' participant for this same infant under this same condition, so
                    ' mSelectedInfant holds the current infant's records here. The returned
                    ' objects replace the local ones so the later steps use the saved state.
                    If infant.StateWicId <> "" Then

                        mSelectedInfant.Child = ServiceAgents.Instance.ParticipantServicesAgent.SaveChild(mSelectedInfant.Child)
                        mSelectedInfant.Participant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(mSelectedInfant.Participant)

                        ' Risk factors and food prescriptions are only redone when the infant's
                        ' participant has a certification and that certification is valid.
                        If mSelectedInfant.Participant.Certification IsNot Nothing Then
                            If mSelectedInfant.Participant.Certification.IsValid Then
                                mSelectedInfant.Participant = ServiceAgents.Instance.ParticipantServicesAgent.SaveRiskFactors(mSelectedInfant.Participant)

                                ' Either Change or Browse access to food prescriptions is enough
                                ' to rebuild them.
                                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Change, WIC.Security.FeatureTypeEnum.FoodPrescription) OrElse _
                             WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Browse, WIC.Security.FeatureTypeEnum.FoodPrescription) Then

                                    Dim presList As New WIC.FoodInstruments.FoodPrescriptions
                                    Dim foodPres As New WIC.FoodInstruments.FoodPrescription

                                    presList = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescriptions(infant.StateWicId, DateTime.Today, mSelectedInfant.Participant.Member.DateOfBirth)
                                    If presList.Count > 0 Then
                                        ' Sorted newest first, so the loop deletes every
                                        ' prescription dated today or later and exits at the first
                                        ' earlier one, leaving past prescriptions untouched.
                                        ' Example: with prescriptions dated five days ahead, today
                                        ' and ten days ago, the first two are deleted and the loop
                                        ' stops at the third.
                                        presList.Sort("PrescriptionDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
                                        For Each foodPres In presList

                                            If foodPres.PrescriptionDate >= Date.Today Then

                                                ServiceAgents.Instance.FoodInstrumentServiceAgent.DeleteFoodPrescription(infant.StateWicId, foodPres.PrescriptionDate)

                                            Else

                                                Exit For

                                            End If

                                        Next
                                    End If

                                    ' A failure building or saving the default prescription is
                                    ' shown but caught here, so the remaining infants are still
                                    ' processed.
                                    Try
                                        Dim defaultPrescriptons As New Windows.FoodInstruments.DefaultPrescripton(mSelectedInfant.Participant, Date.Today, Me.Text, False, True)

                                        ' Saved only when defaults were produced; a missing or
                                        ' empty list writes nothing.
                                        If defaultPrescriptons.FoodPrescriptions IsNot Nothing AndAlso defaultPrescriptons.FoodPrescriptions.Count > 0 Then
                                            defaultPrescriptons.AddToParticipantAndSave()
                                        End If
                                    Catch ex As Exception
                                        HandleException(ex, Me.Text)
                                    End Try
                                End If
                            End If
                        End If
                    End If
                End If
            Next

        Next
    End Sub


    ''' <summary>
    ''' Checks each row's editable cells for the current layout, marks bad cells with a cornsilk
    ''' background and an error glyph, and collects one message per distinct problem and column
    ''' header. All messages are shown together. Returns False when any rule was added, True
    ''' otherwise.
    ''' </summary>
    Private Function CheckValues() As Boolean


        ' Commits the value in the cell being edited so it takes part in the checks.
        dgvInfants.CommitEdit()

        Dim formRule As Rules
        Dim showMessage As String = ""
        Dim ctrlIdx As Int32

        Dim Begincol As Integer
        Dim endcol As Integer

        Dim IsStopAmtBfCodeValid As Boolean = False

        ' Breastfeeding checks columns 5 to 9 (amount, verified, began, supplemental, solids);
        ' otherwise 6 to 10 (verified, ended, reason, supplemental, solids). The last column of
        ' each range, solids, may stay blank.
        If mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding Then
            Begincol = 5
            endcol = 9
        Else
            Begincol = 6
            endcol = 10
        End If

        formRule = New Rules
        Dim ErrorMessage As String = String.Empty

        For Each dr As DataGridViewRow In dgvInfants.Rows

            Dim mMember As Member = Nothing
            ' Rows with a State WIC ID are checked against their member's date of birth; rows
            ' without one use the mother's actual delivery date instead.
            If dr.Cells(1).Value <> "" Then mMember = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(dr.Cells(1).Value)
            For ctrlIdx = Begincol To endcol


                ' Becomes True once any row has a New BF Amount other than 4, and stays True for
                ' all later rows.
                If mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding AndAlso _
                ctrlIdx = 5 AndAlso dr.Cells(ctrlIdx).Value <> "4" Then
                    IsStopAmtBfCodeValid = True

                End If

                ' Read-only cells, such as a supplemental date locked by amount code 1, are
                ' skipped entirely.
                If Not dr.Cells(ctrlIdx).ReadOnly Then

                    'clear out any previous error message
                    dr.Cells(ctrlIdx).ErrorText = ""

                    If dr.Cells(ctrlIdx).ValueType Is GetType(Date) Then

                        ' A Date.MinValue date counts as missing except in the last column of the
                        ' range. The date checks form one ElseIf chain, so each cell gets at most
                        ' one date message.
                        If dr.Cells(ctrlIdx).Value = Date.MinValue AndAlso Not ctrlIdx = endcol Then

                            dr.Cells(ctrlIdx).Style.BackColor = Color.Cornsilk
                            dr.Cells(ctrlIdx).ErrorText = "!"
                            ' ErrorMessage only records messages already added; the IndexOf test
                            ' keeps a message from being added twice when several rows share the
                            ' same problem in the same column.
                            If ErrorMessage.ToString <> "" Then
                                If Not ErrorMessage.IndexOf("An entry is required for " & dgvInfants.Columns(ctrlIdx).HeaderText & ".") >= 0 Then
                                    ErrorMessage += "An entry is required for " & dgvInfants.Columns(ctrlIdx).HeaderText & "."
                                    formRule.Add(New Rule(Rule.LevelTypeEnum.Error, "An entry is required for " & dgvInfants.Columns(ctrlIdx).HeaderText & ".", "", ""))
                                End If
                            Else
                                ErrorMessage += "An entry is required for " & dgvInfants.Columns(ctrlIdx).HeaderText & "."
                                formRule.Add(New Rule(Rule.LevelTypeEnum.Error, "An entry is required for " & dgvInfants.Columns(ctrlIdx).HeaderText & ".", "", ""))
                            End If

                        ElseIf dr.Cells(ctrlIdx).Value > Date.Today Then

                            dr.Cells(ctrlIdx).Style.BackColor = Color.Cornsilk
                            dr.Cells(ctrlIdx).ErrorText = "!"
                            If ErrorMessage.ToString <> "" Then
                                If Not ErrorMessage.IndexOf(dgvInfants.Columns(ctrlIdx).HeaderText & " must be less than or equal to today's date.") >= 0 Then
                                    ErrorMessage += dgvInfants.Columns(ctrlIdx).HeaderText & " must be less than or equal to today's date."
                                    formRule.Add(New Rule(Rule.LevelTypeEnum.Error, dgvInfants.Columns(ctrlIdx).HeaderText & " must be less than or equal to today's date.", "", ""))
                                End If
                            Else
                                ErrorMessage += dgvInfants.Columns(ctrlIdx).HeaderText & " must be less than or equal to today's date."
                                formRule.Add(New Rule(Rule.LevelTypeEnum.Error, dgvInfants.Columns(ctrlIdx).HeaderText & " must be less than or equal to today's date.", "", ""))
                            End If

                        ElseIf mMember IsNot Nothing AndAlso dr.Cells(ctrlIdx).Value < mMember.DateOfBirth AndAlso dr.Cells(ctrlIdx).Value > Date.MinValue Then

                            ' Reached for a date earlier than the infant's member date of birth.
                            ' Blank dates were handled above, so the Date.MinValue test here only
                            ' guards the comparison.
                            dr.Cells(ctrlIdx).Style.BackColor = Color.Cornsilk
                            dr.Cells(ctrlIdx).ErrorText = "!"
                            If ErrorMessage.ToString <> "" Then
                                If Not ErrorMessage.IndexOf(dgvInfants.Columns(ctrlIdx).HeaderText & " must be greater than or equal to the infant's date of birth.") >= 0 Then
                                    ErrorMessage += dgvInfants.Columns(ctrlIdx).HeaderText & " must be greater than or equal to the infant's date of birth."
                                    formRule.Add(New Rule(Rule.LevelTypeEnum.Error, dgvInfants.Columns(ctrlIdx).HeaderText & " must be greater than or equal to the infant's date of birth.", "", ""))
                                End If
                            Else
                                ErrorMessage += dgvInfants.Columns(ctrlIdx).HeaderText & " must be greater than or equal to the infant's date of birth."
                                formRule.Add(New Rule(Rule.LevelTypeEnum.Error, dgvInfants.Columns(ctrlIdx).HeaderText & " must be greater than or equal to the infant's date of birth.", "", ""))
                            End If

                        ElseIf mMember Is Nothing AndAlso _
                         dr.Cells(ctrlIdx).Value < mParticipant.Postpartum.ActualDeliveryDate AndAlso _
                         dr.Cells(ctrlIdx).Value > Date.MinValue Then

                            ' Same message as the branch above, with the mother's actual delivery
                            ' date used as the lower limit when the row has no member record.
                            dr.Cells(ctrlIdx).Style.BackColor = Color.Cornsilk
                            dr.Cells(ctrlIdx).ErrorText = "!"
                            If ErrorMessage.ToString <> "" Then
                                If Not ErrorMessage.IndexOf(dgvInfants.Columns(ctrlIdx).HeaderText & " must be greater than or equal to the infant's date of birth.") >= 0 Then
                                    ErrorMessage += dgvInfants.Columns(ctrlIdx).HeaderText & " must be greater than or equal to the infant's date of birth."
                                    formRule.Add(New Rule(Rule.LevelTypeEnum.Error, dgvInfants.Columns(ctrlIdx).HeaderText & " must be greater than or equal to the infant's date of birth.", "", ""))
                                End If
                            Else
                                ErrorMessage += dgvInfants.Columns(ctrlIdx).HeaderText & " must be greater than or equal to the infant's date of birth."
                                formRule.Add(New Rule(Rule.LevelTypeEnum.Error, dgvInfants.Columns(ctrlIdx).HeaderText & " must be greater than or equal to the infant's date of birth.", "", ""))
                            End If

                        Else

                            ' In the non-breastfeeding layout, column 7 is Date BF Ended and
                            ' column 11 is the hidden BreastfeedingBeganDate. An end date earlier
                            ' than a recorded begin date is an error. Example: began on the 10th
                            ' and ended on the 5th of the same month fails; a blank begin date
                            ' skips the check.
                            If mParticipant.Member.WicStatusCode = WicStatusCode.NonBreastFeeding AndAlso ctrlIdx = 7 Then
                                If dr.Cells(11).Value > Date.MinValue Then
                                    If dr.Cells(ctrlIdx).Value < dr.Cells(11).Value Then
                                        dr.Cells(ctrlIdx).Style.BackColor = Color.Cornsilk
                                        dr.Cells(ctrlIdx).ErrorText = "!"
                                        If ErrorMessage.ToString <> "" Then
                                            If Not ErrorMessage.IndexOf("The Date BF Began must be less than or equal to the Date BF Ended.") >= 0 Then
                                                ErrorMessage += "The Date BF Began must be less than or equal to the Date BF Ended."
                                                formRule.Add(New Rule(Rule.LevelTypeEnum.Error, "The Date BF Began must be less than or equal to the Date BF Ended.", "", ""))
                                            End If
                                        Else
                                            ErrorMessage += "The Date BF Began must be less than or equal to the Date BF Ended."
                                            formRule.Add(New Rule(Rule.LevelTypeEnum.Error, "The Date BF Began must be less than or equal to the Date BF Ended.", "", ""))
                                        End If
                                    End If
                                Else
                                    dr.Cells(ctrlIdx).ErrorText = ""
                                End If
                            Else
                                dr.Cells(ctrlIdx).ErrorText = ""
                            End If
                        End If
                    Else

                        ' Cells not typed as Date are treated as selections, and an empty value is
                        ' reported as missing.
                        If dr.Cells(ctrlIdx).Value = "" Then
                            dr.Cells(ctrlIdx).Style.BackColor = Color.Cornsilk
                            dr.Cells(ctrlIdx).ErrorText = "!"
                            If ErrorMessage.ToString <> "" Then
                                If Not ErrorMessage.IndexOf("A selection is required for the " & dgvInfants.Columns(ctrlIdx).HeaderText & ".") >= 0 Then
                                    ErrorMessage += "A selection is required for the " & dgvInfants.Columns(ctrlIdx).HeaderText & "."
                                    formRule.Add(New Rule(Rule.LevelTypeEnum.Error, "A selection is required for the " & dgvInfants.Columns(ctrlIdx).HeaderText & ".", "", ""))
                                End If
                            Else
                                ErrorMessage += "A selection is required for the " & dgvInfants.Columns(ctrlIdx).HeaderText & "."
                                formRule.Add(New Rule(Rule.LevelTypeEnum.Error, "A selection is required for the " & dgvInfants.Columns(ctrlIdx).HeaderText & ".", "", ""))
                            End If
                        Else
                            dr.Cells(ctrlIdx).ErrorText = ""
                        End If

                    End If
                End If
            Next

        Next
        ' In breastfeeding mode at least one infant must get an amount other than code 4. If none
        ' did, every row's amount cell is flagged, and the code's description is looked up so the
        ' message names it as the user sees it.
        If mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding AndAlso Not IsStopAmtBfCodeValid Then
            Dim stopAmtBFCodeDesc As String = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.AMOUNT_OF_BREASTFEEDING, "4", False)
            formRule.Add(New Rule(Rule.LevelTypeEnum.Error, "Please select a New BF Amount other than " & stopAmtBFCodeDesc & " for an infant born from this pregnancy.", "", ""))
            For Each dr As DataGridViewRow In dgvInfants.Rows
                dr.Cells(5).ErrorText = "!"


            Next
        End If

        ' All collected rules go to HandleException inside a FormVerificationException, and focus
        ' moves to OK for the next attempt.
        If formRule.Count > 0 Then
            HandleException(New DRALENIA.BPDS.FormVerificationException(formRule), Me.Text)
            btnOk.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Columns must exist before binding because AutoGenerateColumns is off and only the added
    ''' columns show data. UpdateGrid runs after binding because it fills cells in rows that exist
    ''' only once the data source is set.
    ''' </summary>
    Private Sub InitializeInterface()

        Result = False

        Me.Icon = mResourceManager.GetIcon(ProgramEnums.ResourceListIcons.ParticipantMgmt)

        'mother data
        lblMothersName.Text = mParticipant.Member.LastName & ", " & mParticipant.Member.FirstName
        lblMotherStateWicId.Text = mParticipant.StateWicId

        'infants data
        InitializeDataGridView()

        'need to make a list of infants from a search
        Dim infants As New PostPartumInfants
        Dim infant As PostPartumInfant

        infants = ServiceAgents.Instance.ParticipantServicesAgent.GetPostpartumInfants(0, mParticipant.StateWicId, "")
        ' Each infant's verified date defaults to today, so the user only changes it when it
        ' differs.
        For i = infants.Count - 1 To 0 Step -1
            infant = infants.Item(i)
            infant.BreastfeedingVerifiedDate = Date.Today
        Next

        ' Sorted by State WIC ID before binding, which fixes the row order shown and walked by the
        ' other methods.
        infants.Sort("StateWicId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
        ' A new BindingContext gives the grid its own currency manager for this list instead of
        ' sharing the form's.
        dgvInfants.BindingContext = New System.Windows.Forms.BindingContext
        dgvInfants.DataSource = infants


        dgvInfants.Refresh()

        UpdateGrid()

    End Sub

    ''' <summary>
    ''' Fills the display-only cells after binding, because Name and Age have no bound property.
    ''' Cell 4 arrives holding the bound amount code and is replaced by its description.
    ''' </summary>
    Private Sub UpdateGrid()

        For Each dr As DataGridViewRow In dgvInfants.Rows
            If dr.Cells(1).Value <> "" Then
                Dim mMember As Member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(dr.Cells(1).Value)

                'Last name , first name displayed in name column.
                dr.Cells(2).Style.BackColor = Color.LightGray
                dr.Cells(2).Value = mMember.LastName & ", " & mMember.FirstName

                'Age"
                dr.Cells(3).Style.BackColor = Color.LightGray
                ' Whole months are counted, then reduced by one if adding them to the birth date
                ' passes today; the remainder is counted in days from that point. Example: born on
                ' the 20th and today is the 10th three calendar months later. DateDiff gives 3,
                ' but three months after birth lands on the 20th, after today, so 2 months are
                ' shown plus the days from the 20th of the second month to today.
                Dim ageMonths As Long = DateDiff(DateInterval.Month, mMember.DateOfBirth, Now())
                If DateAdd(DateInterval.Month, ageMonths, mMember.DateOfBirth) > Now() Then ageMonths -= 1
                dr.Cells(3).Value = ageMonths & " Months " & _
                            DateDiff(DateInterval.Day, DateAdd(DateInterval.Month, ageMonths, mMember.DateOfBirth), Now()) & " Days"

                'Current amount of BF"
                dr.Cells(4).Style.BackColor = Color.LightGray
                dr.Cells(4).Value = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.AMOUNT_OF_BREASTFEEDING, dr.Cells(4).Value, False)

                ' In the non-breastfeeding layout column 5 is read-only text, so it only shows
                ' that the infant is not breastfed.
                If mParticipant.Member.WicStatusCode = WicStatusCode.NonBreastFeeding Then
                    'BF Amount
                    dr.Cells(5).Value = "Not Breastfed"
                    dr.Cells(5).Style.BackColor = Color.LightGray
                End If

            Else

                'Age"
                dr.Cells(3).Style.BackColor = Color.LightGray

                'Current amount of BF
                dr.Cells(4).Style.BackColor = Color.LightGray
                ' Rows without a State WIC ID have no member record, so Name and Age stay blank
                ' and only the amount description is filled.
                dr.Cells(4).Value = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.AMOUNT_OF_BREASTFEEDING, dr.Cells(4).Value, False)

                If mParticipant.Member.WicStatusCode = WicStatusCode.NonBreastFeeding Then
                    'BF Amount
                    dr.Cells(5).Value = "Not Breastfed"
                    dr.Cells(5).Style.BackColor = Color.LightGray
                End If
            End If

        Next

        ' Sized once to the filled content; every column's AutoSizeMode is None, so later edits do
        ' not resize them.
        dgvInfants.AutoResizeColumns()

    End Sub

#Region "InitializeDataGrid"
    ''' <summary>
    ''' Builds the columns in a fixed order that the other methods address by index. Both layouts
    ''' share 0 PostPartumId (hidden), 1 State WIC ID, 2 Name, 3 Age, 4 Current BF Amount, 5 New BF
    ''' Amount and 6 Date BF Verified. Breastfeeding then has 7 Date BF Began, 8 supplemental, 9
    ''' solids and 10 a hidden began date. Non-breastfeeding has 7 Date BF Ended, 8 Reason Stopped,
    ''' 9 supplemental, 10 solids and 11 a hidden began date.
    ''' </summary>
    Private Sub InitializeDataGridView()

        dgvInfants.AutoGenerateColumns = False

        dgvInfants.Columns.Add(GuiUtils.SetDGViewTextColumn("PostPartumId", 0, False, 0, "Postpartum ID", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
        dgvInfants.Columns.Add(GuiUtils.SetDGViewTextColumn("StateWicId", 80, True, 0, "State WIC ID", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
        dgvInfants.Columns(1).ReadOnly = True
        dgvInfants.Columns.Add(GuiUtils.SetDGViewTextColumn("", 50, True, 0, "Name", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
        dgvInfants.Columns(2).ReadOnly = True
        dgvInfants.Columns.Add(GuiUtils.SetDGViewTextColumn("", 50, True, 0, "Age", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
        dgvInfants.Columns(3).ReadOnly = True
        dgvInfants.Columns.Add(GuiUtils.SetDGViewTextColumn("AmountBreastfeedingCode", 110, True, 0, "Current BF Amount", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
        dgvInfants.Columns(4).ReadOnly = True
        'editable
        If mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding Then
            Dim amountItems As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.AMOUNT_OF_BREASTFEEDING, True, False)
            ' A blank item at the front lets the combo show no selection, which CheckValues
            ' reports as missing.
            amountItems.Insert(0, New DictionaryListItem())
            ' This column has no bound property, so its value lives only in the grid and
            ' SaveInfants reads it from cell 5.
            dgvInfants.Columns.Add(SetDGViewComboBoxColumn("", 100, True, 0, "New BF Amount", amountItems))
        Else
            dgvInfants.Columns.Add(GuiUtils.SetDGViewTextColumn("", 100, True, 0, "New BF Amount", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            ' No amount choice is offered here; UpdateGrid fills the cell with fixed text, and
            ' SaveInfants writes code 4 for these infants.
            dgvInfants.Columns(5).ReadOnly = True
        End If
        dgvInfants.Columns.Add(GuiUtils.SetDGViewTextColumn("BreastfeedingVerifiedDate", 100, True, 0, "Date BF Verified", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
        dgvInfants.Columns("BreastfeedingVerifiedDate").DefaultCellStyle.Format = "MM/dd/yyyy"

        'editable
        If mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding Then
            dgvInfants.Columns.Add(GuiUtils.SetDGViewTextColumn("BreastfeedingBeganDate", 100, True, 0, "Date BF Began", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvInfants.Columns("BreastfeedingBeganDate").DefaultCellStyle.Format = "MM/dd/yyyy"
        Else
            dgvInfants.Columns.Add(GuiUtils.SetDGViewTextColumn("BreastfeedingEndDate", 100, True, 0, "Date BF Ended", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            dgvInfants.Columns("BreastfeedingEndDate").DefaultCellStyle.Format = "MM/dd/yyyy"

            Dim reasonItems As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.STOP_BF_REASONS, False, False)
            reasonItems.Insert(0, New DictionaryListItem())
            dgvInfants.Columns.Add(SetDGViewComboBoxColumn("StoppedBreastfeedingReasonCode", 110, True, 0, "Reason Stopped", reasonItems))

        End If

        dgvInfants.Columns.Add(GuiUtils.SetDGViewTextColumn("SupplementalFeedBeganDate", 180, True, 0, "Date Supplemental Feeding Began", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
        dgvInfants.Columns("SupplementalFeedBeganDate").DefaultCellStyle.Format = "MM/dd/yyyy"

        dgvInfants.Columns.Add(GuiUtils.SetDGViewTextColumn("DateSolidsIntroduced", 160, True, 0, "Date Solids Were Introduced", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
        dgvInfants.Columns("DateSolidsIntroduced").DefaultCellStyle.Format = "MM/dd/yyyy"
        ' Typed as Date so CheckValues applies the date rules to it instead of the empty-selection
        ' rule.
        dgvInfants.Columns("DateSolidsIntroduced").ValueType = GetType(Date)

        ' Hidden column bound to BreastfeedingBeganDate; in the non-breastfeeding layout
        ' CheckValues reads it at index 11 to compare with the end date.
        dgvInfants.Columns.Add(GuiUtils.SetDGViewTextColumn("BreastfeedingBeganDate", 0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))

        ' Overrides the AllCells mode set on the combo columns, so all columns stay fixed after
        ' UpdateGrid sizes them.
        For Each col As DataGridViewColumn In dgvInfants.Columns
            col.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Next


    End Sub


#End Region

    ''' <summary>
    ''' Builds a combo column bound to PropertyName that shows each item's Description and stores
    ''' its ExternalID. The header falls back to PropertyName when blank, and Width becomes the
    ''' minimum width.
    ''' </summary>
    Private Function SetDGViewComboBoxColumn(ByVal PropertyName As String, _
                               ByVal Width As Short, ByVal Visible As Boolean, Optional ByVal InputLen As Short = 0, _
                               Optional ByVal Header As String = "", Optional ByVal listItems As DictionaryListItems = Nothing) As DataGridViewComboBoxColumn

        Dim DGCol As New DataGridViewComboBoxColumn
        Try



            If Header.Trim() = "" Then
                Header = PropertyName
            End If

            With DGCol

                .DataSource = listItems
                .DisplayMember = "Description"
                .ValueMember = "ExternalID"
                .DataPropertyName = PropertyName
                .HeaderText = Header
                .Name = PropertyName
                .MinimumWidth = Width
                .Visible = Visible
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End With


        Catch ex As Exception
            Throw ex
        End Try

        Return DGCol
    End Function

End Class
