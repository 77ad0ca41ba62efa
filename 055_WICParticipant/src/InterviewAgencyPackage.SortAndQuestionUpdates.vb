' Orders an interview package's agencies, questions and answers, and edits single questions in
' place. Sort orders agencies by state-office flag, agency ID, WIC status, age and breastfeeding
' sort values. It then regroups questions under that agency order and answers under the resulting
' question order, renumbering SortValue from 1 within each interview and each question.
' GetNextQuestion follows an answer's explicit target or else the next higher SortValue, while
' GetPreviousQuestion walks list position, so it relies on the order Sort leaves behind.
' UpdateQuestion can move a question to another agency, rebuild its answers when the question or
' answer type changes, and merge everything back into the shared Questions, Answers and
' RiskFactors collections.
Imports WIC.Common
Imports WIC.LocalCache

Partial Public Class InterviewAgencyPackage

#Region "Class Wide Declarations"

#End Region

#Region "Public Methods - Sort"

    ''' <summary>
    ''' Runs in three dependent passes: agencies first, then questions keyed by agency position,
    ''' then answers keyed by question position. Each later pass reads the list the earlier pass
    ''' rebuilt, so the passes must stay in this order.
    ''' </summary>
    Public Sub Sort()

        Dim StateAgencyID As String = BusinessRules.StateOfficeAgencyId
        Dim AgeCategories As New AgeCategories
        ' Fills AgeCategories from local reference data; the agency pass below needs it to turn
        ' each agency's age category into a numeric sort value.
        With New LocalReferenceData
            .GetData(LocalReferenceData.TableEnum.AgeCategory, Common.Mapping.AgeCategoryMapping.GetMappings, AgeCategories, Nothing, False)
        End With
        Dim WicStatuses As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.WICStatus, True, True)

        'Sort the Agencies.
        If Not mAgencies Is Nothing AndAlso mAgencies.Count > 0 Then
            ' Holds the agencies in the order they were taken out of mAgencies; the Index column
            ' of each row points into this list.
            Dim Agencies = New List(Of InterviewAgency)

            ' The DataTable only exists to reuse modDataTable.Sort for a multi-column sort; each
            ' row carries the sort keys plus the agency's position in Agencies.
            Using dt As New DataTable
                dt.Columns.Add("SO", GetType(Boolean))
                dt.Columns.Add("AgencyID", GetType(String))
                dt.Columns.Add("WicStatus", GetType(String))
                dt.Columns.Add("Age", GetType(Integer))
                dt.Columns.Add("BF", GetType(Integer))
                dt.Columns.Add("Index", GetType(Integer))

                Dim lIndex As Integer = 0
                ' Walks backwards so that removing items does not shift the ones still to visit.
                ' This means Agencies ends up in reverse of the original order, and Index refers
                ' to that reversed list.
                For A = mAgencies.Count - 1 To 0 Step -1
                    Dim Agency = mAgencies(A)
                    mAgencies.Remove(Agency)

                    'Get the Row Values.
                    Dim AgencyIsState As Boolean = Agency.AgencyID = StateAgencyID
                    Dim lAgencyID As String = Agency.AgencyID
                    Dim lWICStatus As String = Agency.WICStatus
                    ' Age and breastfeeding become integers so that the Age and BF columns sort
                    ' numerically instead of as text.
                    Dim lAgeCategory As Integer = LocalCache.ReferenceDictionary.AgeCategory.GetSortValue(Agency.WICStatus, Agency.AgeCategoryID, AgeCategories)
                    Dim lBF As Integer = LocalCache.ReferenceDictionary.BreastfeedingAmount.GetSortValue(Agency.AmountBreastfeeding, Nothing)

                    'Add a DataRow to the Table.
                    dt.Rows.Add(AgencyIsState, lAgencyID, lWICStatus, lAgeCategory, lBF, lIndex)
                    Agencies.Add(Agency)
                    lIndex += 1
                Next

                'Sort the DataTable
                dt.AcceptChanges()
                ' State-office rows come first (True sorts above False under DESC), then rows sort
                ' by agency ID, WIC status, age value and breastfeeding value.
                modDataTable.Sort(dt, "SO DESC, AgencyID ASC, WicStatus ASC, Age ASC, BF ASC", Nothing)

                'Place Objects back into Object List in sorted order.
                For Each dr As DataRow In dt.Rows
                    lIndex = dr("Index")
                    mAgencies.Add(Agencies.Item(lIndex))
                Next
            End Using
        End If

        'Sort the Questions.
        If Not mQuestions Is Nothing AndAlso mQuestions.Count > 0 _
                AndAlso Not mAgencies Is Nothing AndAlso mAgencies.Count > 0 Then

            'Step 3: for each agency, for each question, add agency order to question order xxxxyyyy
            Dim Questions As Dictionary(Of String, InterviewQuestion)
            ' Each key is three fixed-width 8-digit hex fields: agency position, the question's
            ' old SortValue, and a tie counter. Fixed width makes string order match numeric order
            ' for non-negative values.
            Questions = New Dictionary(Of String, InterviewQuestion)
            For A As Integer = 0 To mAgencies.Count - 1
                Dim Agency = mAgencies(A)
                Dim InterviewCounters As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
                ' Questions whose InterviewID matches an agency are pulled out here. Questions
                ' that match no agency stay in mQuestions, and the sorted ones are appended after
                ' them.
                For Q As Integer = mQuestions.Count - 1 To 0 Step -1
                    Dim Question = mQuestions(Q)
                    If Question.InterviewID = Agency.InterviewID Then
                        mQuestions.Remove(Question)
                        Dim QuestionSort As Integer = Question.SortValue
                        ' Scanning backwards, the last question with a given SortValue gets
                        ' Integer.MaxValue and each earlier one a smaller counter. Ties therefore
                        ' sort in their original list order; for example, two questions both at
                        ' SortValue 5 keep their relative positions.
                        If Not InterviewCounters.Keys.Contains(QuestionSort) Then
                            InterviewCounters.Add(QuestionSort, Integer.MaxValue)
                        Else
                            InterviewCounters(QuestionSort) -= 1
                        End If
                        ' For example, agency 2, SortValue 5 and the first counter give "00000002"
                        ' & "00000005" & "7FFFFFFF". A negative value would format as
                        ' two's-complement hex and sort after all non-negative ones.
                        Dim sKey As String = $"{A.ToString("X8")}{QuestionSort.ToString("X8")}{InterviewCounters(QuestionSort).ToString("X8")}"
                        Questions.Add(sKey, Question)
                    End If
                Next
            Next
            ' Sorting the keys orders questions by agency position, then by old SortValue, then by
            ' original position among ties.
            Dim sKeys As List(Of String) = Questions.Keys.ToList
            sKeys.Sort()
            ' The MinValue seeds never equal a real InterviewID, so the first key always starts a
            ' new run.
            Dim SortedID As Integer = Integer.MinValue
            Dim SortedValue As Integer = Integer.MinValue
            For Each sKey In sKeys
                Dim Question = Questions(sKey)
                Questions.Remove(sKey)
                ' SortValue restarts at 1 for each interview and counts up with no gaps. For
                ' example, old values 5, 5, 9 in one interview become 1, 2, 3.
                If Question.InterviewID <> SortedID Then
                    SortedID = Question.InterviewID
                    SortedValue = 1
                Else
                    SortedValue += 1
                End If
                Question.SortValue = SortedValue
                mQuestions.Add(Question)
            Next

        End If

        'Sort the Answers.
        If Not mAnswers Is Nothing AndAlso mAnswers.Count > 0 _
                AndAlso Not mQuestions Is Nothing AndAlso mQuestions.Count > 0 Then

            'Step 4: for each question, for each answer, add question order to answer order xxxxyyyy
            Dim Answers As Dictionary(Of String, InterviewAnswer)
            ' Uses the same three-field hex key as the question pass, except the first field is
            ' the question's index in the newly rebuilt mQuestions.
            Answers = New Dictionary(Of String, InterviewAnswer)
            For Q As Integer = 0 To mQuestions.Count - 1
                Dim Question = mQuestions(Q)
                Dim InterviewCounters As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
                For A As Integer = mAnswers.Count - 1 To 0 Step -1
                    Dim Answer = mAnswers(A)
                    ' Answers are matched by question ID only, and each is removed once claimed,
                    ' so an answer joins the first question in list order with that ID.
                    If Answer.InterviewQuestionID = Question.InterviewQuestionID Then
                        mAnswers.Remove(Answer)
                        With Question
                            ' Answers under an "MR" question lose any explicit jump target, so
                            ' GetNextQuestion falls back to the next question in SortValue order
                            ' for them.
                            If .AnswerType = "MR" Then
                                Answer.NextInterviewQuestionID = 0
                            End If
                            Dim AnswerSort As Long = Answer.SortValue
                            ' The Long sort value is used as an Integer dictionary key. Ties get
                            ' descending counters from Integer.MaxValue, exactly as in the
                            ' question pass.
                            If Not InterviewCounters.Keys.Contains(AnswerSort) Then
                                InterviewCounters.Add(AnswerSort, Integer.MaxValue)
                            Else
                                InterviewCounters(AnswerSort) -= 1
                            End If
                            ' Example: question index 0, answer SortValue 3, first counter gives
                            ' "00000000" & "00000003" & "7FFFFFFF".
                            Dim sKey As String = $"{Q.ToString("X8")}{AnswerSort.ToString("X8")}{InterviewCounters(AnswerSort).ToString("X8")}"
                            Answers.Add(sKey, Answer)
                        End With
                    End If
                Next
            Next
            Dim sKeys As List(Of String) = Answers.Keys.ToList
            sKeys.Sort()
            Dim SortedID As Integer = Integer.MinValue
            Dim SortedQID As Integer = Integer.MinValue
            Dim SortedValue As Integer = Integer.MinValue
            For Each sKey In sKeys
                Dim Answer = Answers(sKey)
                Answers.Remove(sKey)
                ' Numbering restarts whenever either the interview or the question changes, so
                ' every question's answers run 1, 2, 3 and so on.
                If Answer.InterviewID <> SortedID OrElse Answer.InterviewQuestionID <> SortedQID Then
                    SortedID = Answer.InterviewID
                    SortedQID = Answer.InterviewQuestionID
                    SortedValue = 1
                Else
                    SortedValue += 1
                End If
                Answer.SortValue = SortedValue
                mAnswers.Add(Answer)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Counts this agency's interview questions and tracks their highest SortValue, then returns
    ''' one past whichever is larger. Taking the larger of the two keeps the new value above
    ''' existing ones even when the values have gaps or duplicates.
    ''' </summary>
    Private Function GetNextQuestionSortValue(ByVal InterviewAgencyID As Integer) As Integer

        Dim MaxSortValue As Integer = 0
        Dim NextSortValue As Integer = Integer.MinValue

        Dim Agency = Me.GetAgency(InterviewAgencyID)

        If Not Agency Is Nothing AndAlso Not mQuestions Is Nothing AndAlso mQuestions.Count > 0 Then
            For X As Integer = 0 To mQuestions.Count - 1
                Dim Question = mQuestions(X)
                If Question.InterviewID = Agency.InterviewID Then
                    MaxSortValue += 1
                    NextSortValue = If(NextSortValue < Question.SortValue, Question.SortValue, NextSortValue)
                End If
            Next
        End If

        ' Example: questions at 1, 2 and 7 give a count of 3 and a maximum of 7, so the result is
        ' 8. With no questions, or no matching agency, NextSortValue stays at MinValue and the
        ' result is 1.
        Return If(NextSortValue < MaxSortValue, MaxSortValue, NextSortValue) + 1

    End Function

    '''<Summary>Gets the previous question to the question specified.</Summary> 
    Public Function GetPreviousQuestion(ByVal InterviewAgencyID As Integer,
                                        ByVal InterviewQuestionID As Integer,
                                        ByVal InterviewAnswerID As Integer) As InterviewQuestion

        ' Returns Nothing unless all three IDs are non-zero, the answer exists and its NextAction
        ' is "2".
        Dim PreviousQuestion As InterviewQuestion = Nothing

        If InterviewAgencyID <> 0 AndAlso InterviewQuestionID <> 0 AndAlso InterviewAnswerID <> 0 Then

            Dim InterviewID As Integer = GetInterviewID(InterviewAgencyID)
            Dim Answer As InterviewAnswer = GetAnswer(InterviewAgencyID, InterviewQuestionID, InterviewAnswerID)

            If Not Answer Is Nothing AndAlso
               Answer.NextAction = "2" AndAlso
               Not mQuestions Is Nothing AndAlso mQuestions.Count > 0 Then

                ' Uses list position rather than SortValue, so the result is only meaningful once
                ' Sort has put mQuestions in order.
                For X As Integer = 0 To mQuestions.Count - 1
                    Dim Question As InterviewQuestion = mQuestions(X)
                    If Not Question Is Nothing AndAlso
                       Question.InterviewID = InterviewID Then

                        If Question.InterviewQuestionID = InterviewQuestionID Then
                            ' Question found in question order, so stop looking.
                            Exit For
                        Else ' Question IDs not matching yet, so look again.
                            ' Remembers the most recent earlier question of the same interview. If
                            ' the target is first, Nothing is returned; if the target is never
                            ' found, the interview's last question is returned.
                            PreviousQuestion = Question
                        End If

                    End If
                Next
            Else
                ' Question was not selected because
                ' answer was not a Skip to Next Question.
                PreviousQuestion = Nothing
            End If

        End If

        Return PreviousQuestion

    End Function

    '''<Summary>Gets the next question to the question specified.</Summary> 
    Public Function GetNextQuestion(ByVal InterviewAgencyID As Integer,
                                    ByVal InterviewQuestionID As Integer,
                                    Optional ByVal InterviewAnswerID As Integer = 0,
                                    Optional ByVal SortValue As Integer = Integer.MaxValue) As InterviewQuestion

        ' Has two modes. With an answer ID, it follows the answer's jump. Without one, it searches
        ' by SortValue, and the first mode falls back to that search.
        Dim NextQuestion As InterviewQuestion = Nothing

        ' A non-zero InterviewAnswerID selects answer-driven navigation. If that answer is not
        ' found, the method returns Nothing without trying the SortValue search.
        If InterviewAgencyID <> 0 AndAlso InterviewQuestionID <> 0 AndAlso InterviewAnswerID <> 0 Then

            Dim Answer As InterviewAnswer = GetAnswer(InterviewAgencyID, InterviewQuestionID, InterviewAnswerID)

            If Not Answer Is Nothing Then
                'Question determines the next action (order or ID specific).
                If Answer.NextInterviewQuestionID <> 0 Then
                    'Get the question identified by ID.
                    NextQuestion = GetQuestion(InterviewAgencyID, Answer.NextInterviewQuestionID)
                End If
            End If

            ' Falls back to order-based navigation when the answer has no jump target, or when its
            ' target ID does not resolve to a question for this agency.
            If Not Answer Is Nothing AndAlso NextQuestion Is Nothing Then
                'Question defaults to next in order.
                Dim Question = GetQuestion(InterviewAgencyID, InterviewQuestionID)
                If Not Question Is Nothing Then
                    ' Calls itself with InterviewAnswerID left at 0 and the current SortValue,
                    ' which sends the call into the ElseIf branch below.
                    NextQuestion = GetNextQuestion(InterviewAgencyID, InterviewQuestionID, , Question.SortValue)
                End If
            End If

        ElseIf InterviewAgencyID <> 0 AndAlso InterviewQuestionID <> 0 AndAlso
                SortValue < Integer.MaxValue _
                AndAlso Not mQuestions Is Nothing AndAlso mQuestions.Count > 0 Then
            'Get the InterviewID.
            Dim InterviewID As Integer = GetInterviewID(InterviewAgencyID)
            ' Searches for the smallest SortValue strictly greater than the given one within the
            ' same interview, skipping the current question. Example: values 1, 3, 4 and a current
            ' value of 3 give the question at 4; if nothing is higher, the result is Nothing.
            If InterviewID <> 0 Then
                'Get the next question.
                Dim NextSort As Integer = Integer.MaxValue
                For X As Integer = mQuestions.Count - 1 To 0 Step -1
                    Dim Question As InterviewQuestion = mQuestions(X)
                    If Question.InterviewID = InterviewID AndAlso
                            Question.InterviewQuestionID <> InterviewQuestionID AndAlso
                            Question.SortValue > SortValue AndAlso
                            Question.SortValue < NextSort Then
                        NextQuestion = Question
                        NextSort = Question.SortValue
                    End If
                Next
            End If

        End If

        Return NextQuestion

    End Function

    ''' <summary>
    ''' Works like GetNextQuestionSortValue but per question. Example: answers at 1 and 4 give a
    ''' count of 2 and a maximum of 4, so the result is 5; with no answers the result is 1.
    ''' </summary>
    Private Function GetNextAnswerSortValue(ByVal InterviewAgencyID As Integer,
                                            ByVal InterviewQuestionID As Integer) As Integer

        Dim MaxSortValue As Integer = 0
        Dim NextSortValue As Integer = Integer.MinValue

        Dim Question = GetQuestion(InterviewAgencyID, InterviewQuestionID)

        If Not Question Is Nothing AndAlso Not mAnswers Is Nothing AndAlso mAnswers.Count > 0 Then
            For X As Integer = 0 To mAnswers.Count - 1
                Dim Answer = mAnswers(X)
                If Answer.InterviewID = Question.InterviewID AndAlso
                        Answer.InterviewQuestionID = Question.InterviewQuestionID Then
                    MaxSortValue += 1
                    NextSortValue = If(NextSortValue < Answer.SortValue, Answer.SortValue, NextSortValue)
                End If
            Next
        End If

        Return If(NextSortValue < MaxSortValue, MaxSortValue, NextSortValue) + 1

    End Function

    '''<Summary>Update question information for base tables.</Summary>
    Public Sub UpdateQuestion(ByVal InterviewAgencyID As Integer,
                              ByVal InterviewQuestionID As Integer,
                              ByVal QuestionType As String,
                              ByVal AnswerType As String,
                              ByVal WicStatus As String,
                              ByVal AgeCategory As String,
                              ByVal AmountBreastfeeding As String,
                              ByVal InterviewNameID As Integer,
                              ByVal InterviewTextID As Integer,
                              ByVal RequireAnswer As Boolean,
                              ByVal EffectiveDate As DateTime,
                              ByVal EndDate As DateTime)

        ' The target agency is whatever AddAgency returns for these WIC status, age and
        ' breastfeeding values. If its ID differs from InterviewAgencyID, the question has to
        ' move.
        Dim Agency As InterviewAgency = Me.AddAgency(WicStatus, AgeCategory, AmountBreastfeeding)

        Dim Question As InterviewQuestion = Nothing
        Dim Answers As InterviewAnswers = Nothing
        Dim Answers1 As InterviewAnswers = New InterviewAnswers
        Dim RiskFactors As InterviewAgencyRiskFactors = Nothing

        ' This is the move case. The question, its answers and its risk factors are captured
        ' first, because DeleteQuestion then removes the question from the old agency.
        If InterviewAgencyID <> Agency.InterviewAgencyID Then
            Question = GetQuestion(InterviewAgencyID, InterviewQuestionID)
            If Not Question Is Nothing Then
                Answers = GetAnswers(0, Question.InterviewID, Question.InterviewQuestionID, 0)
                RiskFactors = GetRiskFactors(InterviewAgencyID, 0, Question.InterviewQuestionID, 0)
                DeleteQuestion(InterviewAgencyID, InterviewQuestionID)
                Question.InterviewID = Agency.InterviewID
                Question.CreateDate = DateTime.Now
                Question.CreateUserID = WIC.Common.Utilities.GetModifyUserID
                Question.ModifyDate = Question.CreateDate
                Question.ModifyUserID = Question.CreateUserID
                ' A SortValue of 0 makes the With block further down assign the next free
                ' SortValue in the new agency.
                Question.SortValue = 0
                If Not Answers Is Nothing AndAlso Answers.Count > 0 Then
                    For y As Integer = 0 To Answers.Count - 1
                        Dim Answer = Answers(y)
                        If Not RiskFactors Is Nothing Then
                            For z As Integer = 0 To RiskFactors.Count - 1
                                Dim rf = RiskFactors(z)
                                ' Only risk factors tied to this exact old agency, interview,
                                ' question and answer are moved to the new agency's IDs.
                                If rf.InterviewAgencyID = InterviewAgencyID AndAlso
                                   rf.InterviewID = Answer.InterviewID AndAlso
                                   rf.InterviewQuestionID = Answer.InterviewQuestionID AndAlso
                                   rf.InterviewAnswerID = Answer.InterviewAnswerID Then
                                    rf.InterviewAgencyID = Agency.InterviewAgencyID
                                    rf.InterviewID = Agency.InterviewID
                                End If
                            Next
                        End If
                        Answer.InterviewID = Agency.InterviewID
                        Answer.CreateDate = Question.CreateDate
                        Answer.CreateUserID = Question.CreateUserID
                        Answer.ModifyDate = Question.CreateDate
                        Answer.ModifyUserID = Question.CreateUserID
                    Next
                End If
            End If
        Else
            ' This is the same-agency case: the existing question and its answers are loaded and
            ' only the modify stamp is refreshed.
            Question = GetQuestion(Agency.InterviewAgencyID, InterviewQuestionID)
            If Not Question Is Nothing Then
                Answers = GetAnswers(0, Question.InterviewID, Question.InterviewQuestionID, 0)
                With Question
                    .ModifyDate = DateTime.Now
                    .ModifyUserID = WIC.Common.Utilities.GetModifyUserID
                End With
            End If
        End If

        ' No question was found in either case, so a new one is created with an ID from
        ' GetNextValue and an empty answer set to fill below.
        If Question Is Nothing Then
            Question = New InterviewQuestion
            Question.InterviewQuestionID = GetNextValue(GetType(InterviewQuestion).Name)
            Question.InterviewID = Agency.InterviewID
            Question.CreateDate = DateTime.Now
            Question.CreateUserID = WIC.Common.Utilities.GetModifyUserID
            Question.ModifyDate = Question.CreateDate
            Question.ModifyUserID = Question.CreateUserID
            Answers = New InterviewAnswers
        End If

        ' Concatenating with String.Empty makes Nothing and "" compare equal. Answers are rebuilt
        ' only when the question type or answer type actually changes.
        If String.Empty & Question.QuestionType <> String.Empty & QuestionType OrElse
           String.Empty & Question.AnswerType <> String.Empty & AnswerType Then

            Dim ExpectedAnswerCount As Integer = 0

            ' Here "MC" expects no fixed answer count, so existing answers are only re-keyed with
            ' new IDs and stamps. "T/F" expects two answers, and any other type becomes "SA" with
            ' one.
            Select Case QuestionType
                Case "MC"
                    ExpectedAnswerCount = 0
                    If AnswerType <> "SR" AndAlso AnswerType <> "MR" Then
                        AnswerType = "MR"
                    End If
                    For X As Integer = 0 To Answers.Count - 1
                        Dim Answer As InterviewAnswer = Answers(X)
                        Answer.InterviewAnswerID = GetNextValue(GetType(InterviewAnswer).Name)
                        Answer.CreateDate = Question.ModifyDate
                        Answer.CreateUserID = Question.ModifyUserID
                        Answer.ModifyDate = Question.ModifyDate
                        Answer.ModifyUserID = Question.ModifyUserID
                    Next
                Case "T/F"
                    ExpectedAnswerCount = 2
                    If AnswerType = "T/F" OrElse AnswerType = "Y/N" Then
                        'No action.
                    Else
                        AnswerType = "T/F"
                    End If
                Case Else
                    QuestionType = "SA"
                    ExpectedAnswerCount = 1
                    AnswerType = String.Empty
            End Select

            'Download extra answers.
            While ExpectedAnswerCount > 0 AndAlso Answers.Count > ExpectedAnswerCount
                ' Answers beyond the expected count are taken from the end into Answers1, so they
                ' can later be removed from Me.Answers.
                Dim Answer As InterviewAnswer = Answers.Item(Answers.Count - 1)
                Answers.Remove(Answer)
                Answers1.Add(Answer)
            End While

            'Upload missing answers.
            While ExpectedAnswerCount > 0 AndAlso Answers.Count < ExpectedAnswerCount
                ' Missing answers are created with NextAction "1" and are filled in by the loop
                ' below.
                Dim Answer As New InterviewAnswer
                Answer.NextAction = "1"
                Answers.Add(Answer)
            End While

            ' This loop does not run for "MC", because ExpectedAnswerCount is 0. For the other
            ' types, every kept answer gets fresh IDs, a text entry, Active set to True and a
            ' SortValue of index plus 1.
            For A As Integer = 0 To ExpectedAnswerCount - 1
                Dim Active As Boolean = Answers(A).Active
                Dim InterviewText As String = String.Empty
                Select Case AnswerType
                    Case "T/F"
                        ' Even slots get the first label and odd slots the second. For example,
                        ' slot 0 is "True" and slot 1 is "False", or "Yes" and "No" for "Y/N".
                        InterviewText = If(A Mod 2 = 0, "True", "False")
                        Active = True
                    Case "Y/N"
                        InterviewText = If(A Mod 2 = 0, "Yes", "No")
                        Active = True
                    Case Else
                        InterviewText = String.Empty
                        Active = True
                End Select
                With Answers(A)
                    .InterviewID = Agency.InterviewID
                    .InterviewQuestionID = Question.InterviewQuestionID
                    .InterviewAnswerID = GetNextValue(GetType(InterviewAnswer).Name)
                    .InterviewTextID = AddAnswerText(InterviewText)
                    .Active = Active
                    .SortValue = A + 1
                    .CreateDate = Question.ModifyDate
                    .CreateUserID = Question.ModifyUserID
                    .ModifyDate = Question.ModifyDate
                    .ModifyUserID = Question.ModifyUserID
                End With
            Next

        End If

        ' Fills in a default answer type whenever none was supplied or kept: "SR" for "MC", "T/F"
        ' for "T/F", and otherwise empty.
        If String.IsNullOrEmpty(AnswerType) Then
            Select Case QuestionType
                Case "MC"
                    AnswerType = "SR"
                Case "T/F"
                    AnswerType = "T/F"
                Case Else
                    AnswerType = String.Empty
            End Select
        End If

        With Question
            .QuestionType = QuestionType
            .AnswerType = AnswerType
            .InterviewNameID = InterviewNameID
            .InterviewTextID = InterviewTextID
            .RequireAnswer = RequireAnswer
            .EffectiveDate = EffectiveDate
            .EndDate = EndDate
            ' A moved or new question gets its SortValue before it is added to Questions, so it is
            ' not counted in its own calculation.
            If .SortValue < 1 Then
                .SortValue = GetNextQuestionSortValue(Agency.InterviewAgencyID)
            End If
        End With
        If Not Me.Questions.Contains(Question) Then
            Me.Questions.Add(Question)
        End If

        ' Drops the trimmed answers first, then adds the kept ones, skipping objects that are
        ' already in the shared collection.
        If Not Answers1 Is Nothing Then
            For A As Integer = 0 To Answers1.Count - 1
                Dim Answer As InterviewAnswer = Answers1(A)
                If Me.Answers.Contains(Answer) Then
                    Me.Answers.Remove(Answer)
                End If
            Next
        End If

        If Not Answers Is Nothing Then
            For A As Integer = 0 To Answers.Count - 1
                Dim Answer As InterviewAnswer = Answers(A)
                If Not Me.Answers.Contains(Answer) Then
                    Me.Answers.Add(Answer)
                End If
            Next
        End If

        ' RiskFactors is only set in the move case. Here the moved risk factors are added to the
        ' shared collection if they are not already in it.
        If Not RiskFactors Is Nothing Then
            For X As Integer = 0 To RiskFactors.Count - 1
                Dim rf As InterviewAgencyRiskFactor = RiskFactors(X)
                If Not Me.RiskFactors.Contains(rf) Then
                    Me.RiskFactors.Add(rf)
                End If
            Next
        End If

        ' Leaves the affected agency and question as the package's current selection.
        Me.Agency = Agency

        Me.Question = Question

    End Sub

    ''' <summary>
    ''' Does nothing unless the name text, body text or answer type actually differs, so unchanged
    ''' edits leave the modify stamp untouched.
    ''' </summary>
    Public Sub UpdateQuestionDescriptions(ByVal InterviewAgencyID As Integer,
                                          ByVal InterviewQuestionID As Integer,
                                          ByVal InterviewNameID As Integer,
                                          ByVal InterviewTextID As Integer,
                                          ByVal AnswerType As String)

        Dim DataChanged As Boolean = False

        'Compare new values for primary table.
        Dim Question As InterviewQuestion = GetQuestion(InterviewAgencyID, InterviewQuestionID)
        If Not Question Is Nothing Then
            If Question.InterviewNameID <> InterviewNameID OrElse
               Question.InterviewTextID <> InterviewTextID OrElse
               String.Empty & Question.AnswerType <> String.Empty & AnswerType Then
                DataChanged = True
            End If
        End If

        'Create a universal branch if base table data is changed.
        If DataChanged Then
            ' When HasDuplicateAgencyData is true, BranchInterviewAgency runs before the edit, so
            ' the change is made after the branch.
            If HasDuplicateAgencyData(InterviewAgencyID) Then
                BranchInterviewAgency(InterviewAgencyID)
            End If
            ' Looks the question up again after the possible branch, so the edit lands on whatever
            ' question the agency and question IDs now resolve to.
            Question = GetQuestion(InterviewAgencyID, InterviewQuestionID)
            If Not Question Is Nothing Then
                With Question
                    .InterviewNameID = InterviewNameID
                    .InterviewTextID = InterviewTextID
                    .AnswerType = AnswerType
                    .ModifyDate = DateTime.Now
                    .ModifyUserID = WIC.Common.Utilities.GetModifyUserID
                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors UpdateQuestionDescriptions for the effective and end dates: it compares first,
    ''' branches when HasDuplicateAgencyData is true, then re-fetches before writing.
    ''' </summary>
    Public Sub UpdateQuestionDates(ByVal InterviewAgencyID As Integer,
                                   ByVal InterviewQuestionID As Integer,
                                   ByVal EffectiveDate As DateTime,
                                   ByVal EndDate As DateTime)

        Dim DataChanged As Boolean = False

        'Compare new values for primary table.
        Dim Question As InterviewQuestion = GetQuestion(InterviewAgencyID, InterviewQuestionID)
        If Not Question Is Nothing Then
            If Question.EffectiveDate <> EffectiveDate OrElse Question.EndDate <> EndDate Then
                DataChanged = True
            End If
        End If

        'Create a universal branch if base table data is changed.
        If DataChanged Then
            ' The branch must happen before the re-fetch below; otherwise the new dates would be
            ' written to the object found before branching.
            If HasDuplicateAgencyData(InterviewAgencyID) Then
                BranchInterviewAgency(InterviewAgencyID)
            End If
            Question = GetQuestion(InterviewAgencyID, InterviewQuestionID)
            If Not Question Is Nothing Then
                With Question
                    .EffectiveDate = EffectiveDate
                    .EndDate = EndDate
                    .ModifyDate = DateTime.Now
                    .ModifyUserID = WIC.Common.Utilities.GetModifyUserID
                End With
            End If
        End If

    End Sub

#End Region
End Class
