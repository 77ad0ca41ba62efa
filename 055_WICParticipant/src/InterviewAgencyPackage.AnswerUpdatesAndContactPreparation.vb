' Extends InterviewAgencyPackage with the editing and filtering steps of the interview chain held
' in its agency, interview, question, answer and risk-factor collections. UpdateAnswer records a
' client edit of one answer and reconciles its comma-separated risk-factor list. Before each
' write, whenever HasDuplicateAgencyData reports true, it calls BranchInterviewAgency and then
' reads the interview ID again. VerifyQuestions follows each agency's
' question-to-answer-to-next-question links and uses TargetOutOfBounds to collect questions whose
' end date runs past their target's. PrepareForContact trims the package in place to what applies
' on one contact day, pruning in a fixed order before calling Sort. RevisionInterviewID moves
' every record of one interview onto a newly issued interview ID.
Imports WIC.Common
Imports WIC.Common.ObjectTranslator
Imports System.Data.SqlTypes
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess


Partial Public Class InterviewAgencyPackage
    Delegate Function GetNextDatabaseValueDelegate(ByVal TableName As String, ByVal MachineID As String) As Integer

#Region "Methods"

#Region "Phase 2 Interview Methods"

#Region "Setters"

    ''' <summary>
    ''' Answer gets updated on the client - with actual text from the user.
    ''' </summary>

    Public Sub UpdateAnswer(ByVal InterviewAgencyID As Integer, _
                            ByVal InterviewQuestionID As Integer, _
                            ByVal InterviewAnswerID As Integer, _
                            ByVal NextInterviewQuestionID As Integer, _
                            ByVal InterviewTextID As Integer, _
                            ByVal RequireComment As Boolean, _
                            ByVal Active As Boolean, _
                            ByVal NextAction As String, _
                            ByVal SortValue As Integer, _
                            ByVal RiskFactorIDs As String)
        ' Works in two stages: first it creates or updates the answer row itself, then it compares
        ' the requested risk factors with the stored ones and rebuilds them only if the two sets
        ' differ. Every record touched in one call gets the same CurrentDate and CurrentUserID
        ' stamp.
        Dim Answer As InterviewAnswer
        Dim RecreateRiskFactors As Boolean
        Dim InterviewID As Integer = 0
        Dim CurrentDate As Date = Date.Now()
        Dim CurrentUserID As String = WIC.Common.Utilities.GetModifyUserID()

        ' GetAnswer returns Nothing when this agency has no answer for the question/answer pair,
        ' which selects the create branch below.
        Answer = GetAnswer(InterviewAgencyID, InterviewQuestionID, InterviewAnswerID)

        ' Question/Answer combination is new
        If Answer Is Nothing Then
            ' Before we do any updates, we need to dupe the current set of answers that are attached to
            ' the agency so that the current agency - information is not altered for an active interview 
            ' to maintain an audit trail.
            If HasDuplicateAgencyData(InterviewAgencyID) Then
                BranchInterviewAgency(InterviewAgencyID)
            End If

            ' Read only after any branch. A result of 0 means no answer is created, yet the
            ' risk-factor reconciliation below still runs.
            InterviewID = GetInterviewID(InterviewAgencyID)

            If InterviewID <> 0 Then
                ' A new answer gets identical create and modify stamps and is only appended to
                ' Me.Answers here.
                Answer = New InterviewAnswer
                Answer.InterviewAnswerID = InterviewAnswerID
                Answer.InterviewID = InterviewID
                Answer.InterviewQuestionID = InterviewQuestionID
                Answer.NextInterviewQuestionID = NextInterviewQuestionID
                Answer.InterviewTextID = InterviewTextID
                Answer.RequireComment = RequireComment
                Answer.Active = Active
                Answer.NextAction = NextAction
                Answer.SortValue = SortValue
                Answer.CreateDate = CurrentDate
                Answer.CreateUserID = CurrentUserID
                Answer.ModifyDate = CurrentDate
                Answer.ModifyUserID = CurrentUserID
                Answer.NextAction = NextAction
                Me.Answers.Add(Answer)
            End If
        Else
            ' Only a real change to one of these six fields triggers branching and restamping.
            ' Resubmitting identical values leaves the answer and its modify stamp untouched, and
            ' CreateDate and CreateUserID are never changed on update.
            If Answer.NextInterviewQuestionID <> NextInterviewQuestionID OrElse _
               Answer.InterviewTextID <> InterviewTextID OrElse _
               Answer.RequireComment <> RequireComment OrElse _
               Answer.Active <> Active OrElse _
               Answer.NextAction <> NextAction OrElse _
               Answer.SortValue <> SortValue _
            Then
                ' Before we do any updates, we need to dupe the current set of answers that are attached to
                ' the agency so that the current agency - information is not altered for an active interview and 
                ' to maintain an audit trail.
                If HasDuplicateAgencyData(InterviewAgencyID) Then
                    BranchInterviewAgency(InterviewAgencyID)
                End If

                InterviewID = GetInterviewID(InterviewAgencyID)

                ' As in the create branch, an interview ID of 0 leaves the existing answer
                ' unchanged.
                If InterviewID <> 0 Then
                    Answer.NextInterviewQuestionID = NextInterviewQuestionID
                    Answer.InterviewTextID = InterviewTextID
                    Answer.RequireComment = RequireComment
                    Answer.Active = Active
                    Answer.NextAction = NextAction
                    Answer.SortValue = SortValue
                    Answer.ModifyDate = CurrentDate
                    Answer.ModifyUserID = CurrentUserID
                End If
            End If
        End If

        ' Now check the current set of risk factors against what has changed
        Dim RiskFactors As String = String.Empty + RiskFactorIDs
        ' Concatenating with String.Empty turns a Nothing argument into an empty string, so Split
        ' always has input, and splitting an empty string yields one empty entry. For example,
        ' Nothing gives [""] and "A,B" gives ["A","B"].
        Dim RiskFactorIDList As List(Of String) = RiskFactors.Split(",").ToList()
        ' The stored IDs for this agency/question/answer get the same Nothing-to-empty and split
        ' treatment, so both lists compare as plain strings.
        Dim OldRiskFactors As String = String.Empty + GetRiskFactorIDs(InterviewAgencyID, InterviewQuestionID, InterviewAnswerID)
        Dim OldRiskFactorIDList As List(Of String) = OldRiskFactors.Split(",").ToList()
        Dim RiskFactorID As String
        Dim OldRiskFactorID As String
        Dim AgencyRiskFactors As InterviewAgencyRiskFactors
        Dim OldAgencyRiskFactors As InterviewAgencyRiskFactors
        Dim RiskFactorIndex As Integer
        Dim AgencyRiskFactor As InterviewAgencyRiskFactor
        Dim NewAgencyRiskFactor As InterviewAgencyRiskFactor

        ' List.Remove drops only the first empty entry, which covers the empty-input case: [""]
        ' becomes an empty list. IDs are compared as exact text, with no trimming.
        If RiskFactorIDList.Contains(String.Empty) Then RiskFactorIDList.Remove(String.Empty)
        If OldRiskFactorIDList.Contains(String.Empty) Then OldRiskFactorIDList.Remove(String.Empty)


        ' The two loops make a set comparison that ignores order and repeats. New "B,A" against
        ' old "A,B" leaves the flag False, while new "A" against old "A,B" sets it because B was
        ' dropped.
        RecreateRiskFactors = False

        For Each RiskFactorID In RiskFactorIDList
            If Not OldRiskFactorIDList.Contains(RiskFactorID) Then
                RecreateRiskFactors = True
            End If
        Next

        For Each OldRiskFactorID In OldRiskFactorIDList
            If Not RiskFactorIDList.Contains(OldRiskFactorID) Then
                RecreateRiskFactors = True
            End If
        Next

        ' Update risk factors
        If RecreateRiskFactors Then
            ' Before we do any updates, we need to dupe the current set of answers that are attached to
            ' the agency so that the current agency - information is not altered for an active interview and 
            ' to maintain an audit trail.
            If HasDuplicateAgencyData(InterviewAgencyID) Then
                BranchInterviewAgency(InterviewAgencyID)
            End If

            ' Read after any branch, so kept and new risk factors all receive the interview ID the
            ' agency has at this point.
            InterviewID = GetInterviewID(InterviewAgencyID)

            AgencyRiskFactors = New InterviewAgencyRiskFactors
            ' Existing rows are fetched so that factors still selected are carried over rather
            ' than rebuilt from scratch.
            OldAgencyRiskFactors = GetRiskFactors(InterviewAgencyID, 0, InterviewQuestionID, InterviewAnswerID)
            If Not OldAgencyRiskFactors Is Nothing AndAlso OldAgencyRiskFactors.Count > 0 Then
                For RiskFactorIndex = 0 To OldAgencyRiskFactors.Count - 1
                    ' Each existing row is passed through ObjectTranslator.Copy and cast back.
                    ' Only the interview ID and the modify stamp are overwritten on the result.
                    AgencyRiskFactor = CType(ObjectTranslator.Copy(OldAgencyRiskFactors(RiskFactorIndex)), InterviewAgencyRiskFactor)

                    If RiskFactorIDList.Contains(AgencyRiskFactor.RiskFactorID) Then
                        AgencyRiskFactor.InterviewID = InterviewID
                        AgencyRiskFactor.ModifyDate = CurrentDate
                        AgencyRiskFactor.ModifyUserID = CurrentUserID
                        AgencyRiskFactors.Add(AgencyRiskFactor)
                        ' Removing the ID leaves RiskFactorIDList holding only IDs with no stored
                        ' row, which the next loop creates. Shrinking the list here does not
                        ' disturb this loop, which indexes OldAgencyRiskFactors.
                        RiskFactorIDList.Remove(AgencyRiskFactor.RiskFactorID)
                    End If
                Next
            End If

            ' Each remaining ID becomes a new row with matching create and modify stamps. For
            ' example, old A,B and new B,C keeps a copy of B, creates C and leaves A out.
            For Each RiskFactorID In RiskFactorIDList
                NewAgencyRiskFactor = New InterviewAgencyRiskFactor
                NewAgencyRiskFactor.InterviewAgencyID = InterviewAgencyID
                NewAgencyRiskFactor.InterviewID = InterviewID
                NewAgencyRiskFactor.InterviewQuestionID = InterviewQuestionID
                NewAgencyRiskFactor.InterviewAnswerID = InterviewAnswerID
                NewAgencyRiskFactor.RiskFactorID = RiskFactorID
                NewAgencyRiskFactor.CreateDate = CurrentDate
                NewAgencyRiskFactor.CreateUserID = CurrentUserID
                NewAgencyRiskFactor.ModifyDate = CurrentDate
                NewAgencyRiskFactor.ModifyUserID = CurrentUserID

                AgencyRiskFactors.Add(NewAgencyRiskFactor)
            Next

            ' DeleteRiskFactors runs before the rebuilt set is added to Me.RiskFactors. When the
            ' new selection is empty, nothing is added afterwards.
            DeleteRiskFactors(InterviewAgencyID, InterviewQuestionID, 0, InterviewAnswerID)

            If Not AgencyRiskFactors Is Nothing AndAlso AgencyRiskFactors.Count > 0 Then
                Me.RiskFactors.AddRange(AgencyRiskFactors)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Bounding is where a question points to an answer, that answer points to specific question and that specific
    ''' question can pick the specific answer and have it's date within the questions effective date.
    ''' This functionality was designed so that when an agency's dates are submitted, that agencies answer/question chain
    ''' are adjusted based on their dates - and not pick up the drip down effect of other agencies.
    ''' </summary>

    Public Sub VerifyQuestions(ByRef CyclicQuestions As InterviewQuestions, ByRef NonBoundingQuestions As InterviewQuestions)
        ' Nested walk from agency to question to answer to target question. NonBoundingQuestions
        ' must be a non-Nothing collection because Contains and Add are called on it. Entries that
        ' are Nothing and empty lookups are skipped.
        Dim Agency As InterviewAgency
        Dim Questions As InterviewQuestions
        Dim Question As InterviewQuestion
        Dim Answers As InterviewAnswers
        Dim Answer As InterviewAnswer
        Dim AgencyIndex As Integer

        Dim QuestionIndex As Integer
        Dim AnswerIndex As Integer
        Dim TargetQuestion As InterviewQuestion

        If Not mAgencies Is Nothing AndAlso mAgencies.Count > 0 Then
            For AgencyIndex = 0 To mAgencies.Count - 1
                Agency = mAgencies(AgencyIndex)
                If Not Agency Is Nothing Then
                    Questions = GetQuestions(Agency.InterviewID)
                    If Not Questions Is Nothing AndAlso Questions.Count > 0 Then
                        For QuestionIndex = 0 To Questions.Count - 1
                            Question = Questions(QuestionIndex)
                            If Not Question Is Nothing Then
                                Answers = GetAnswers(Agency.InterviewAgencyID, 0, Question.InterviewQuestionID, 0)
                                If Not Answers Is Nothing AndAlso Answers.Count > 0 Then
                                    For AnswerIndex = 0 To Answers.Count - 1
                                        Answer = Answers(AnswerIndex)
                                        If Not Answer Is Nothing Then
                                            ' Only answers whose NextAction is "3" and that name a
                                            ' non-zero next question are followed, and the target
                                            ' is looked up within the same agency.
                                            If Answer.NextAction = "3" AndAlso Answer.NextInterviewQuestionID <> 0 Then
                                                TargetQuestion = GetQuestion(Agency.InterviewAgencyID, Answer.NextInterviewQuestionID)
                                                If Not TargetQuestion Is Nothing Then
                                                    ' The Contains check adds a question at most once,
                                                    ' however many of its answers point out of bounds.
                                                    If TargetOutOfBounds(Question, TargetQuestion) AndAlso Not NonBoundingQuestions.Contains(Question) Then
                                                        NonBoundingQuestions.Add(Question)
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Next
                                End If
                            End If
                        Next
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Passes both questions' date windows to the Date overload. A Nothing argument raises
    ''' NullReferenceException when its dates are read.
    ''' </summary>
    Public Function TargetOutOfBounds(ByVal TargettingQuestion As InterviewQuestion, _
                                      ByVal TargetQuestion As InterviewQuestion) As Boolean

        Return TargetOutOfBounds(TargettingQuestion.EffectiveDate, _
                                 TargettingQuestion.EndDate, _
                                 TargetQuestion.EffectiveDate, _
                                 TargetQuestion.EndDate _
                                 )


    End Function
    ''' <summary>
    ''' Returns True only when the targeting question's end falls on a later day than the target's
    ''' end. The start dates are normalised but do not decide the result.
    ''' </summary>
    Public Function TargetOutOfBounds(ByVal EffectiveDate As Date, _
                                      ByVal EndDate As Date, _
                                      ByVal TargetEffectiveDate As Date, _
                                      ByVal TargetEndDate As Date) As Boolean

        ' Both windows are normalised the same way: a start of Date.MaxValue counts as open
        ' (MinValue), an end of Date.MinValue counts as open (MaxValue), and every value is cut
        ' back to midnight so time of day never matters.
        EffectiveDate = If(EffectiveDate = Date.MaxValue, Date.MinValue, EffectiveDate)
        EffectiveDate = EffectiveDate.Subtract(EffectiveDate.TimeOfDay)
        EndDate = If(EndDate = Date.MinValue, Date.MaxValue, EndDate)
        EndDate = EndDate.Subtract(EndDate.TimeOfDay)

        TargetEffectiveDate = If(TargetEffectiveDate = Date.MaxValue, Date.MinValue, TargetEffectiveDate)
        TargetEffectiveDate = TargetEffectiveDate.Subtract(TargetEffectiveDate.TimeOfDay)
        TargetEndDate = If(TargetEndDate = Date.MinValue, Date.MaxValue, TargetEndDate)
        TargetEndDate = TargetEndDate.Subtract(TargetEndDate.TimeOfDay)

        ' Current being unbounded (bounded out of target bounds)
        If EndDate <= TargetEndDate Then
            ' Result of not unbounding data is that if the interview is being applied to 
            ' a local agency but chosen answers by the core, some answers are no longer appearing.
            Return False
        End If

        ' Example: a targeting end of MinValue (open, so MaxValue at midnight) against a target
        ' ending on an ordinary day returns True. Two open ends compare equal and return False, as
        ' does a targeting end on or before the target's day.
        Return True

    End Function

    ''' <summary>
    ''' Each step relies on the one before: drop inactive answers, drop questions outside the day,
    ''' drop questions with no answers, clear answer links to missing questions, drop agencies with
    ''' no questions, then Sort. Reverse index loops let items be removed without skipping the next
    ''' one.
    ''' </summary>
    Public Sub PrepareForContact(ByVal ContactDate As Date)
        Dim Answer As InterviewAnswer
        Dim AnswerIndex As Integer
        Dim Question As InterviewQuestion
        Dim QuestionIndex As Integer

        Dim QuestionID As String
        Dim NextQuestionID As String

        Dim Agency As InterviewAgency
        Dim AgencyIndex As Integer
        Dim AgencyQuestions As InterviewQuestions


        ' The contact date is cut to midnight so it compares by day with the question dates.
        ContactDate = ContactDate.Subtract(ContactDate.TimeOfDay)

        If Not mAnswers Is Nothing AndAlso mAnswers.Count > 0 Then
            For AnswerIndex = mAnswers.Count - 1 To 0 Step -1
                Answer = mAnswers(AnswerIndex)
                If Not Answer Is Nothing Then
                    If Not Answer.Active Then
                        mAnswers.Remove(Answer)
                    End If
                End If
            Next
        End If

        If Not mQuestions Is Nothing AndAlso mQuestions.Count > 0 Then
            For QuestionIndex = mQuestions.Count - 1 To 0 Step -1
                Question = mQuestions(QuestionIndex)
                If Not Question Is Nothing Then
                    Dim EffectiveDate As Date = Question.EffectiveDate
                    Dim EndDate As Date = Question.EndDate

                    ' Here dates are cut to midnight before the open-start and open-end
                    ' substitutions. An EndDate of MinValue is still MinValue after truncation and
                    ' so becomes MaxValue.
                    EffectiveDate = EffectiveDate.Subtract(EffectiveDate.TimeOfDay)
                    EndDate = EndDate.Subtract(EndDate.TimeOfDay)

                    EffectiveDate = If(EffectiveDate = Date.MaxValue, Date.MinValue, EffectiveDate)
                    EndDate = If(EndDate = Date.MinValue, Date.MaxValue, EndDate)

                    ' A question is kept only when EffectiveDate <= ContactDate < EndDate. Its end
                    ' day is excluded, so a question ending on the contact day is removed.
                    If ContactDate < EffectiveDate OrElse Not ContactDate < EndDate Then
                        mQuestions.Remove(Question)
                    End If
                End If
            Next
        End If

        If Not mQuestions Is Nothing AndAlso mQuestions.Count > 0 Then
            For QuestionIndex = mQuestions.Count - 1 To 0 Step -1
                Question = mQuestions(QuestionIndex)
                If Not Question Is Nothing Then
                    ' Answers are looked up by interview and question ID with agency 0. A question
                    ' for which GetAnswers returns Nothing or an empty set is removed.
                    Dim Answers As InterviewAnswers = GetAnswers(0, Question.InterviewID, Question.InterviewQuestionID, 0)

                    If Answers Is Nothing OrElse Answers.Count = 0 Then
                        mQuestions.Remove(Question)
                    End If

                End If
            Next
        End If

        Dim Questions As New List(Of String)

        If Not mQuestions Is Nothing AndAlso mQuestions.Count > 0 Then
            For QuestionIndex = 0 To mQuestions.Count - 1 Step 1
                Question = mQuestions(QuestionIndex)
                If Not Question Is Nothing Then
                    ' The key is the interview ID and the question ID as two fixed 8-digit hex
                    ' parts; for example, interview 26 and question 255 give "0000001A000000FF".
                    ' The fixed width keeps pairs such as 1/23 and 12/3 distinct.
                    QuestionID = Question.InterviewID.ToString("X8") + Question.InterviewQuestionID.ToString("X8")
                    If Not Questions.Contains(QuestionID) Then
                        Questions.Add(QuestionID)
                    End If
                End If
            Next
        End If

        If Not mAnswers Is Nothing AndAlso mAnswers.Count > 0 Then
            For AnswerIndex = 0 To mAnswers.Count - 1 Step 1
                Answer = mAnswers(AnswerIndex)
                If Not Answer Is Nothing Then
                    ' An answer whose next question is not among the surviving keys has
                    ' NextInterviewQuestionID reset to 0. The key is built from the answer's own
                    ' InterviewID.
                    NextQuestionID = Answer.InterviewID.ToString("X8") + Answer.NextInterviewQuestionID.ToString("X8")
                    If Not Questions.Contains(NextQuestionID) Then
                        Answer.NextInterviewQuestionID = 0
                    End If
                End If
            Next
        End If

        If Not mAgencies Is Nothing AndAlso mAgencies.Count > 0 Then
            For AgencyIndex = mAgencies.Count - 1 To 0 Step -1
                Agency = mAgencies(AgencyIndex)
                If Not Agency Is Nothing Then
                    ' An agency for which GetQuestions returns Nothing or an empty set is removed.
                    ' This check runs after question pruning.
                    AgencyQuestions = GetQuestions(Agency.InterviewID)
                    If AgencyQuestions Is Nothing OrElse AgencyQuestions.Count = 0 Then
                        mAgencies.Remove(Agency)
                    End If
                End If
            Next
        End If

        Sort()

    End Sub

#End Region

#End Region

#End Region

#Region "Variables"

#End Region

#Region "Populates and clones"

    ''' <summary>
    ''' Takes a new ID from GetNextValue, keyed by the Interview type name, and rewrites every
    ''' agency, interview, question, answer and risk factor carrying the old ID, so the records stay
    ''' linked. An ID of 0 or below changes nothing and requests no value, and collections that are
    ''' Nothing are skipped.
    ''' </summary>
    Private Sub RevisionInterviewID(ByVal InterviewID As Integer)
        Dim NewInterviewID As Integer
        Dim Agency As InterviewAgency
        Dim Interview As Interview
        Dim Question As InterviewQuestion
        Dim Answer As InterviewAnswer
        Dim RiskFactor As InterviewAgencyRiskFactor

        If InterviewID > 0 Then
            NewInterviewID = GetNextValue(GetType(Interview).Name)

            If Not mAgencies Is Nothing Then
                For Each Agency In mAgencies
                    If Agency.InterviewID = InterviewID Then
                        Agency.InterviewID = NewInterviewID
                    End If
                Next
            End If

            If Not mInterviews Is Nothing Then
                For Each Interview In mInterviews
                    If Interview.InterviewID = InterviewID Then
                        Interview.InterviewID = NewInterviewID
                    End If
                Next
            End If

            If Not mQuestions Is Nothing Then
                For Each Question In mQuestions
                    If Question.InterviewID = InterviewID Then
                        Question.InterviewID = NewInterviewID
                    End If
                Next
            End If

            If Not mAnswers Is Nothing Then
                For Each Answer In mAnswers
                    If Answer.InterviewID = InterviewID Then
                        Answer.InterviewID = NewInterviewID
                    End If
                Next
            End If

            If Not mRiskFactors Is Nothing Then
                For Each RiskFactor In mRiskFactors
                    If RiskFactor.InterviewID = InterviewID Then
                        RiskFactor.InterviewID = NewInterviewID
                    End If
                Next
            End If
        End If
    End Sub

#End Region

End Class
