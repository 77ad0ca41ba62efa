''' <summary>
''' One nutrition assessment (interview) contact of a participant: asks the questions of the
''' interviews that apply to the participant's WIC category, age category and breastfeeding amount
''' on the contact date (state office interviews first), one question at a time, following the
''' branches the answers choose. Finish saves the contact, assigns the risk factors its answers
''' carry and leaves the refreshed participant in Participant.
''' </summary>
Public Class frmInterviewAgencyContact

    Private mTabMode As ctlParticipantControlBase.ModeEnum
    Private mContactDate As Date = Date.Today
    Private mParticipant As WIC.Participant.Participant
    Private mContact As WIC.Participant.NutritionAssessmentContactPackage
    Private mAgeCategoryId As String = String.Empty

    ''' <summary>
    ''' The question text and answer text are keyed by this property name in GetDescriptions.
    ''' </summary>
    Private Const TextKey As String = "InterviewTextID"

    Public Sub New()
        ' The parameterless constructor opens in ParticipantFolder mode, so CertStartDate yields
        ' no date for contacts created from this form.
        Me.New(ctlParticipantControlBase.ModeEnum.ParticipantFolder)
    End Sub

    Public Sub New(ByVal mode As ctlParticipantControlBase.ModeEnum)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The mode is set only here, and CertStartDate is its only reader in this form.
        mTabMode = mode
    End Sub

#Region " Properties "

    ''' <summary>
    ''' The day of the contact; only the date part counts.
    ''' </summary>
    Public Property ContactDate() As Date
        Get
            Return mContactDate
        End Get
        Set(ByVal value As Date)
            ' Keeping only value.Date turns an afternoon timestamp into midnight of the same day,
            ' so the contact lookup, a new contact's ContactDate and the window title all use the
            ' day alone.
            mContactDate = value.Date
        End Set
    End Property

    ''' <summary>
    ''' The participant interviewed (the caller passes a copy); after Finish, the participant as
    ''' saved.
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal value As WIC.Participant.Participant)
            ' Must be set before the form loads: LoadContact reads mParticipant and its Member
            ' with no Nothing check. btnFinish_Click later replaces it with the object read back
            ' from the service.
            mParticipant = value
        End Set
    End Property

    ''' <summary>
    ''' The certification the contact belongs to: the participant's current one in the guided
    ''' script; none in the folder, as ctlInterviewAgencyTab.CertStartDate.
    ''' </summary>
    Private ReadOnly Property CertStartDate() As Date
        Get
            If mTabMode = ctlParticipantControlBase.ModeEnum.CertGuidedScript AndAlso mParticipant IsNot Nothing AndAlso mParticipant.Certification IsNot Nothing Then
                Return mParticipant.Certification.StartDate
            End If
            ' Returning Nothing from a Date property gives Date.MinValue, and that value is what a
            ' new contact stores as CertStartDate outside the guided script.
            Return Nothing
        End Get
    End Property

#End Region

#Region " Loading "

    ''' <summary>
    ''' Reads the contact of ContactDate (or starts a new one) and the interviews that apply, and
    ''' shows the first question.
    ''' </summary>
    Private Sub LoadContact()
        Dim staff As WIC.Security.IStaffMember = WIC.Shared.Security.ApplicationManager.CurrentStaffMember
        Dim agencies As String = staff.Location.AgencyId
        ' Prefixing "" turns a Nothing result into an empty string, so the Length test below
        ' cannot fail on Nothing.
        Dim stateAgency As String = "" & WIC.LocalCache.BusinessRules.GetStateOfficeAgencyID
        ' With staff agency "12" and state office "01" the list becomes "12,01". If the state
        ' office is "12" or empty, it stays "12".
        If stateAgency.Length > 0 AndAlso stateAgency <> agencies Then agencies &= "," & stateAgency

        Dim ageCategory As WIC.Common.AgeCategory = WIC.Participant.ParticipantUtils.GetAgeCategory(mParticipant.WicStatus(), mParticipant.Member.DateOfBirth)
        ' When no age category is found, mAgeCategoryId stays empty, and that empty value filters
        ' both the interviews and the risk factor references.
        If ageCategory IsNot Nothing Then mAgeCategoryId = ageCategory.AgeCategoryId

        Dim interviews As WIC.Participant.InterviewAgencyPackage = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetInterviewAgencyPackageData( _
            pAgencyIDs:=agencies, _
            pWicStatusIDs:=mParticipant.WicStatus(), _
            pAgeCategoryIDs:=mAgeCategoryId, _
            pBreastfeedingAmountIDs:=mParticipant.AmountBreastfeeding1())

        mContact = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetNutritionAssessmentContacts(mParticipant.StateWicId, Nothing, ContactDate)
        ' A Nothing result from the service is replaced by an empty package, so the Contact test
        ' below always has an object to read.
        If mContact Is Nothing Then mContact = New WIC.Participant.NutritionAssessmentContactPackage

        If mContact.Contact Is Nothing Then
            Dim contact As New WIC.Participant.NutritionAssessmentContact
            ' The new contact's ID comes from the package's GetNextValue, keyed by the contact
            ' type's name.
            contact.NutritionAssessmentContactID = mContact.GetNextValue(GetType(WIC.Participant.NutritionAssessmentContact).Name)
            contact.StateWICID = mParticipant.StateWicId
            contact.ContactDate = ContactDate
            contact.CertStartDate = CertStartDate
            ' A new contact starts with no risk factors assigned; btnFinish_Click sets "Y" only
            ' when the answers yield some.
            contact.RFAssigned = "N"
            contact.CreateUserID = WIC.Common.Utilities.GetModifyUserID
            contact.CreateDate = Date.Now
            contact.ModifyUserID = contact.CreateUserID
            contact.ModifyDate = contact.CreateDate
            mContact.Contact = contact
        End If

        ' The interview package is attached before Sort and MoveNext, and the Question test right
        ' after MoveNext decides whether anything is shown.
        mContact.Package = interviews
        mContact.Sort(ContactDate)
        mContact.MoveNext()

        If mContact.Question Is Nothing Then
            ' No interview applies to this participant on this day.
            MsgBox(ResourceManager.GetString(10204D), MsgBoxStyle.Exclamation, Me.Text)
            ' Setting DialogResult on a form shown modally closes it, so the caller receives
            ' Cancel.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Return
        End If
        ShowQuestion()
    End Sub

    ''' <summary>
    ''' Shows the current question with its answers and what was already answered for it.
    ''' </summary>
    Private Sub ShowQuestion()
        Dim question As WIC.Common.InterviewQuestion = mContact.Question
        Dim agency As WIC.Participant.InterviewAgency = mContact.Agency
        Dim package As WIC.Participant.InterviewAgencyPackage = mContact.Package

        ctlQuestion.Clear()
        ctlQuestion.Mode = WIC.Windows.Common.FormModeTypeEnum.fmtEdit
        ' The answer type set here decides which of ShowSingleAnswer, ShowMultipleAnswer or the
        ' short-answer box is used below and in SaveCurrentAnswer.
        ctlQuestion.SetupForAnswerType("" & question.AnswerType)
        ctlQuestion.RequireAnswer = question.RequireAnswer
        ctlQuestion.txtQuestion.Text = GetText(package.GetDescriptions(question, False, False))

        Dim answers As WIC.Common.InterviewAnswers = package.GetAnswers(agency.InterviewAgencyID, 0, CInt(question.InterviewQuestionID), 0)
        If answers IsNot Nothing Then
            ' Each answer text goes into both the combo box and the list box in the same order, so
            ' a stored index points to the same answer whichever control the answer type shows.
            For index As Integer = 0 To answers.Count - 1
                Dim answer As WIC.Common.InterviewAnswer = answers(index)
                Dim text As String = GetText(package.GetDescriptions(answer))
                ctlQuestion.cboAnswer.Items.Add(text)
                ctlQuestion.lstAnswer.Items.Add(text)
                If answer.RequireComment Then ctlQuestion.RequireCommentIndices.Add(index)
            Next
        End If

        ' What was answered before for this question.
        Dim data As WIC.Participant.NutritionAssessmentContactPackage.AnswerData = mContact.GetAnswerData(agency.InterviewAgencyID, CInt(question.InterviewQuestionID))
        ' Stored indices restore the earlier selection; a single-answer question uses only the
        ' first index.
        If data.Indices IsNot Nothing AndAlso data.Indices.Count > 0 Then
            If ctlQuestion.ShowSingleAnswer Then
                ctlQuestion.cboAnswer.SelectedIndex = data.Indices(0)
            ElseIf ctlQuestion.ShowMultipleAnswer Then
                For Each index As Integer In data.Indices
                    ctlQuestion.lstAnswer.SetSelected(index, True)
                Next
            End If
        End If
        ctlQuestion.txtComment.Text = data.CommentText
        ctlQuestion.txtShortAnswer.Text = data.ShortAnswerText
        ' The comment box is enabled only when some answer requires a comment, and
        ' SaveCurrentAnswer drops the comment whenever the box is disabled.
        ctlQuestion.txtComment.Enabled = (ctlQuestion.RequireCommentIndices.Count > 0)
        If data.RiskFactors IsNot Nothing Then
            For index As Integer = 0 To data.RiskFactors.Count - 1
                ctlQuestion.lstRiskFactors.Items.Add(RiskFactorText(data.RiskFactors(index).RiskFactorID))
            Next
        End If
        ' SaveState runs after the earlier answers are restored, so the state it records includes
        ' them.
        ctlQuestion.SaveState()

        ' With QuestionIndex 3 and QuestionCount 10, this shows "Question 3 of 10".
        lblProgress.Text = "Question " & mContact.QuestionIndex & " of " & mContact.QuestionCount
        btnPrevious.Enabled = mContact.CanMovePrevious()
        btnNext.Enabled = mContact.CanMoveNext()
        ctlQuestion.FocusAnswer()
    End Sub

    Private Shared Function GetText(ByVal descriptions As WIC.Common.KeyValuePairCollection) As String
        If descriptions IsNot Nothing Then
            For index As Integer = 0 To descriptions.Count - 1
                ' Only the first description keyed by TextKey is used. Nothing or no match gives
                ' an empty string.
                If descriptions(index).Key = TextKey Then Return WIC.Common.Utilities.DisplayString(descriptions(index).Value)
            Next
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' "code - description" as the risk factor list shows it (GetRiskFactorIDs reads the code
    ''' before the dash).
    ''' </summary>
    Private Function RiskFactorText(ByVal riskFactorId As String) As String
        ' The references are reloaded on every call, so ShowQuestion reads the local cache once
        ' per stored risk factor.
        Dim references As WIC.Participant.RiskFactorReferences = LoadRiskFactorReferences()
        For index As Integer = 0 To references.Count - 1
            If references(index).RiskFactorCode = riskFactorId Then Return riskFactorId & " - " & references(index).Description
        Next
        ' A code missing from the references still keeps the dash: "401" gives "401 - ".
        Return riskFactorId & " - "
    End Function

    ''' <summary>
    ''' The risk factors that may be assigned to this participant today (not system-assigned).
    ''' </summary>
    Private Function LoadRiskFactorReferences() As WIC.Participant.RiskFactorReferences
        Dim references As New WIC.Participant.RiskFactorReferences
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        ' All five filters are joined with And: same WIC status and age category, assignment
        ' method other than "S", and effective on or before today and expiring on or after today.
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatus", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mParticipant.WicStatus()), DRALENIA.BPDS.DataAccess.ComparerType.And)
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgeCategoryId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mAgeCategoryId), DRALENIA.BPDS.DataAccess.ComparerType.And)
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AssignmentMethod", DRALENIA.BPDS.DataAccess.OperatorType.NotEqual, "S"), DRALENIA.BPDS.DataAccess.ComparerType.And)
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("EffectiveDate", DRALENIA.BPDS.DataAccess.OperatorType.LessOrEqual, Date.Today), DRALENIA.BPDS.DataAccess.ComparerType.And)
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ExpirationDate", DRALENIA.BPDS.DataAccess.OperatorType.GreaterOrEqual, Date.Today), DRALENIA.BPDS.DataAccess.ComparerType.And)
        Dim localData As New WIC.LocalCache.LocalReferenceData
        localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.RiskFactorReference, WIC.Participant.Mapping.RiskFactorReferenceMapping.GetMappings, references, filters, False)
        Return references
    End Function

#End Region

#Region " Answers "

    ''' <summary>
    ''' Checks the current answer and stores it in the contact; False when an entry is missing.
    ''' </summary>
    Private Function SaveCurrentAnswer() As Boolean
        Dim brokenRules As New DRALENIA.BPDS.Rules
        ' Halos from the previous check are cleared first, so only this question's broken rules
        ' are marked.
        ClearHalo()
        ctlQuestion.OnVerifyControls(brokenRules)
        If brokenRules.Count > 0 Then
            ' Broken rules leave the contact untouched, and the exception reaches the calling
            ' click handler, which skips the move or the save.
            Throw New DRALENIA.BPDS.FormVerificationException(brokenRules)
        End If

        ' SaveItemList receives answer positions in the same order as the combo and list items
        ' filled by ShowQuestion.
        Dim selected As New List(Of Integer)
        If ctlQuestion.ShowSingleAnswer Then
            ' A SelectedIndex of -1 means nothing is chosen, so the list stays empty.
            If ctlQuestion.cboAnswer.SelectedIndex >= 0 Then selected.Add(ctlQuestion.cboAnswer.SelectedIndex)
        ElseIf ctlQuestion.ShowMultipleAnswer Then
            For Each index As Integer In ctlQuestion.lstAnswer.SelectedIndices
                selected.Add(index)
            Next
        ElseIf ctlQuestion.txtShortAnswer.Text.Trim.Length > 0 Then
            ' A free-text question has one answer row; the text is the short answer.
            selected.Add(0)
        End If

        Dim comment As String = If(ctlQuestion.txtComment.Enabled, ctlQuestion.txtComment.Text, String.Empty)
        ' Free-text answers carry the risk factors chosen by hand; the others those of the answers.
        Dim expected As List(Of String) = If(ctlQuestion.ShowRiskFactors, ctlQuestion.GetRiskFactorIDs(), Nothing)
        mContact.SaveItemList(selected, mParticipant.AmountBreastfeeding2(), comment, ctlQuestion.txtShortAnswer.Text, expected)
        ' Whenever this returns, it returns True; a missing entry shows up as the exception above.
        Return True
    End Function

#End Region

#Region " Events "

    Private Sub frmInterviewAgencyContact_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer also raises Load, and in design mode there is no participant or service to
        ' read.
        If DesignMode Then Return
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Text = "Nutrition Assessment Contact - " & ContactDate.ToShortDateString()
            LoadContact()
        Catch ex As Exception
            HandleException(ex, Me.Text)
            ' A failed load closes the dialog with Cancel, just as when no interview applies.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        Try
            ' Moving back does not call SaveCurrentAnswer, so unsaved edits on the shown question
            ' are lost.
            mContact.MovePrevious()
            ShowQuestion()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Try
            ' If verification throws, MoveNext and ShowQuestion are skipped and the same question
            ' stays on screen.
            SaveCurrentAnswer()
            mContact.MoveNext()
            ShowQuestion()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the contact once no required question on the way ahead is left unanswered, then
    ''' assigns the contact's risk factors to the participant and reads the participant back.
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            SaveCurrentAnswer()
            If mContact.HasUnansweredRequiredQuestions() Then
                MsgBox("Please answer all of the required questions before finishing the contact.", MsgBoxStyle.Exclamation, Me.Text)
                ' Returning inside Try still runs Finally, so the cursor is reset and the form
                ' stays open.
                Return
            End If

            ' The data is compacted before the risk factors are read from the contact and before
            ' the contact is saved.
            mContact.CompactData()
            Dim riskFactors As List(Of String) = mContact.GetAssignedRiskFactors()
            ' RFAssigned is derived from the answers: "Y" with one or more risk factors, otherwise
            ' "N".
            mContact.Contact.RFAssigned = If(riskFactors.Count > 0, "Y", "N")
            mContact.Contact.ModifyUserID = WIC.Common.Utilities.GetModifyUserID
            mContact.Contact.ModifyDate = Date.Now

            Dim agent As WIC.ServiceAgents.ParticipantServicesAgent = WIC.ServiceAgents.Instance.ParticipantServicesAgent
            agent.SaveNutritionAssessmentContact(mContact, WIC.Common.Utilities.GetModifyUserID)

            ' The participant is read back after the contact is saved, so the risk factors are
            ' assigned to the stored participant, not to the copy the caller passed.
            mParticipant = agent.GetParticipant(mParticipant.StateWicId)
            If riskFactors.Count > 0 Then
                mParticipant.AssignRiskFactors(riskFactors, "N")
                ' Only when AssignRiskFactors actually changed something are the changes sent and
                ' the participant saved again; otherwise the read-back object is kept.
                If mParticipant.HasRiskFactorsChanged Then
                    agent.AssignRiskFactors(mParticipant.StateWicId, mParticipant.GetRiskFactorChanges)
                    mParticipant = agent.SaveParticipant(mParticipant)
                End If
            End If

            ' OK is set only after every save succeeds. Any exception leaves DialogResult unset
            ' and the form open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Copy Answer offers the household's earlier answers to this question; Add and Delete change
    ''' the risk factors of a free-text answer.
    ''' </summary>
    Private Sub ctlQuestion_ButtonClick(ByVal sender As Object, ByVal ButtonClicked As ctlQuestion.ButtonClickEnum) Handles ctlQuestion.ButtonClick
        Try
            Select Case ButtonClicked
                Case ctlQuestion.ButtonClickEnum.CopyAnswer
                    Dim previous As WIC.Common.InterviewShortAnswers = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetPreviousNutritionAssessmentAnswers( _
                        mParticipant.Member.HouseholdId, mParticipant.StateWicId, ContactDate, mContact.Question.InterviewTextID)
                    Dim texts As New List(Of String)
                    If previous IsNot Nothing Then
                        For index As Integer = 0 To previous.Count - 1
                            ' Repeated descriptions are kept once, in the order they first appear.
                            If Not texts.Contains(previous(index).Description) Then texts.Add(previous(index).Description)
                        Next
                    End If
                    Using dialog As New frmInterviewAgencyContactCopyAnswer
                        dialog.Icon = Me.Icon
                        dialog.PreviousAnswers = texts
                        ' The current short answer is passed in; the text box changes only when
                        ' the dialog returns OK.
                        dialog.SelectedAnswer = ctlQuestion.txtShortAnswer.Text
                        If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                            ctlQuestion.txtShortAnswer.Text = dialog.SelectedAnswer
                        End If
                    End Using

                Case ctlQuestion.ButtonClickEnum.AddRiskFactor
                    Dim references As WIC.Participant.RiskFactorReferences = LoadRiskFactorReferences()
                    Using search As New frmRiskFactorSearch
                        search.RiskFactorReferences = references
                        search.WicStatusCode = mParticipant.WicStatus()
                        search.AgeCategoryId = mAgeCategoryId
                        If search.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                            ' The returned indexes point into the same references collection given
                            ' to the dialog, and a text already in the list is not added twice.
                            For Each index As Integer In search.SearchedRiskFactorIndexes
                                Dim text As String = references(index).RiskFactorCode & " - " & references(index).Description
                                If Not ctlQuestion.lstRiskFactors.Items.Contains(text) Then ctlQuestion.lstRiskFactors.Items.Add(text)
                            Next
                        End If
                    End Using

                Case ctlQuestion.ButtonClickEnum.DeleteRiskFactor
                    ' Removing from the highest selected index down keeps the lower indices valid.
                    ' Removing index 1 before index 4 would shift the item at 4 to 3.
                    For index As Integer = ctlQuestion.lstRiskFactors.SelectedIndices.Count - 1 To 0 Step -1
                        ctlQuestion.lstRiskFactors.Items.RemoveAt(ctlQuestion.lstRiskFactors.SelectedIndices(index))
                    Next
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
