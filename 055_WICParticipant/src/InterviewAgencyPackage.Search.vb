' Narrows a package of interview agencies, interviews, questions, answers and risk factors to the
' entries that meet the caller's criteria, and returns the result as a new InterviewAgencyPackage.
' Search first filters each collection by its own criteria. It works on ObjectTranslator.Copy
' results of the instance collections, and for questions on per-item Copy results. It then prunes
' the collections against one another, so the returned answers, interviews, agencies and risk
' factors refer to entries that survived. Question-name, question-text and answer-text criteria go
' through the lookup collections first: descriptions that match yield IDs, and those IDs filter
' questions or answers. Criteria left at their defaults are skipped, and most steps are also
' skipped when their collection is Nothing or empty.
Imports DRALENIA.BPDS.DataAccess
Imports System.Linq
Imports WIC.Common

Partial Public Class InterviewAgencyPackage

#Region " Public Methods "


    ''' <summary>
    ''' Each String criterion is passed unchanged to FilterCollection, either as the value for
    ''' IsInList or as the pattern for Matches, and Nothing or an empty string turns that criterion
    ''' off. pInterviewIDs is applied to agencies, questions and answers alike, and pQuestionIDs to
    ''' both questions and answers. An omitted Date argument arrives as the Date default, because
    ''' Nothing converts to Date.MinValue, so CheckBeforeAfter decides how an unset bound behaves.
    ''' For pAnswerActive, UseDefault means no active-flag filter.
    ''' </summary>
    Public Function Search( _
             Optional ByVal pInterviewAgencyIDs As String = Nothing, _
             Optional ByVal pAgencyIDs As String = Nothing, _
             Optional ByVal pWicStatusIDs As String = Nothing, _
             Optional ByVal pAgeCategoryIDs As String = Nothing, _
             Optional ByVal pBreastfeedingAmountIDs As String = Nothing, _
             Optional ByVal pInterviewIDs As String = Nothing, _
             Optional ByVal pQuestionIDs As String = Nothing, _
             Optional ByVal pQuestionTypes As String = Nothing, _
             Optional ByVal pQuestionName As String = Nothing, _
             Optional ByVal pQuestionText As String = Nothing, _
              Optional ByVal pQuestionEffectiveBefore As Date = Nothing, _
             Optional ByVal pQuestionEffectiveAfter As Date = Nothing, _
             Optional ByVal pQuestionEndsBefore As Date = Nothing, _
             Optional ByVal pQuestionEndsAfter As Date = Nothing, _
             Optional ByVal pAnswerIDs As String = Nothing, _
             Optional ByVal pAnswerTypes As String = Nothing, _
             Optional ByVal pAnswerText As String = Nothing, _
             Optional ByVal pAnswerActive As TriState = TriState.UseDefault) _
             As InterviewAgencyPackage
        '
        ' Validate parameters
        '
        ' No validation.
        '
        '
        ' Set object state
        '
        ' New object is created. State is not affected.
        '
        '
        ' Comments:
        '   Search for Agencies and Questions/Answers for the participant based on the search criteria.
        '   Search parameters are specified for:
        '      - InterviewAgencyId of the agency
        '      - AgencyId of the agency
        '      - WICStatusId of the agency
        '      - AgeCategoryId of the agency
        '      - BreastfeedingAmountId of the agency
        '      - InterviewId of the Agency interview
        '      - QuestionId of the question
        '      - QuestionTypeId of the question
        '      - QuestionNameId of the question
        '      - QuestionTextId of the question
        '      - QuestionEffectiveDate of the question
        '      - QuestionEndDate of the question
        '      - Answers to the questions (Yes/No/Other or other answer text)
        Dim lAgencies As InterviewAgencys = CType(ObjectTranslator.Copy(mAgencies), InterviewAgencys)

        ' Check if participant has "match" Agencys
        '
        If (Not String.IsNullOrEmpty(pInterviewAgencyIDs)) _
          AndAlso (lAgencies IsNot Nothing) _
          AndAlso lAgencies.Count > 0 Then
            ' Each agency criterion narrows lAgencies further, so the criteria combine as an AND:
            ' an agency survives only if it passes every non-empty criterion. The guard re-checks
            ' Count because an earlier step may have left the collection empty. The property name
            ' comes from a lambda over element 0, which ties the filter to the compiled property
            ' rather than to a literal string.
            lAgencies = CType(Common.Utilities.FilterCollection(lAgencies, Common.Utilities.GetPropertyName(Function() lAgencies(0).InterviewAgencyID), _
                                                        OperatorType.IsInList, pInterviewAgencyIDs), InterviewAgencys)
        End If

        ' pInterviewIDs is applied here to agencies by their InterviewID, and later again to
        ' questions and answers. For example, if agencies have InterviewID 10 and 20 and
        ' pInterviewIDs holds only 10, only the first agency goes on to the AgencyID step.
        If (Not String.IsNullOrEmpty(pInterviewIDs)) _
                    AndAlso (lAgencies IsNot Nothing) _
                    AndAlso lAgencies.Count > 0 Then
            lAgencies = CType(Common.Utilities.FilterCollection(lAgencies, Common.Utilities.GetPropertyName(Function() lAgencies(0).InterviewID), _
                                                        OperatorType.IsInList, pInterviewIDs), InterviewAgencys)
        End If

        If (Not String.IsNullOrEmpty(pAgencyIDs)) _
                    AndAlso (lAgencies IsNot Nothing) _
                    AndAlso lAgencies.Count > 0 Then
            lAgencies = CType(Common.Utilities.FilterCollection(lAgencies, Common.Utilities.GetPropertyName(Function() lAgencies(0).AgencyID), _
                                                        OperatorType.IsInList, pAgencyIDs), InterviewAgencys)
        End If

        If (Not String.IsNullOrEmpty(pWicStatusIDs)) _
                    AndAlso (lAgencies IsNot Nothing) _
                    AndAlso lAgencies.Count > 0 Then
            ' This criterion is tested against WICStatus, and the breastfeeding one below against
            ' AmountBreastfeeding, so the values passed must be comparable with what those
            ' properties hold.
            lAgencies = CType(Common.Utilities.FilterCollection(lAgencies, Common.Utilities.GetPropertyName(Function() lAgencies(0).WICStatus), _
                                                        OperatorType.IsInList, pWicStatusIDs), InterviewAgencys)
        End If

        If (Not String.IsNullOrEmpty(pAgeCategoryIDs)) _
                    AndAlso (lAgencies IsNot Nothing) _
                    AndAlso lAgencies.Count > 0 Then
            lAgencies = CType(Common.Utilities.FilterCollection(lAgencies, Common.Utilities.GetPropertyName(Function() lAgencies(0).AgeCategoryID), _
                                                        OperatorType.IsInList, pAgeCategoryIDs), InterviewAgencys)
        End If

        If (Not String.IsNullOrEmpty(pBreastfeedingAmountIDs)) _
             AndAlso (lAgencies IsNot Nothing) _
             AndAlso lAgencies.Count > 0 Then
            lAgencies = CType(Common.Utilities.FilterCollection(lAgencies, Common.Utilities.GetPropertyName(Function() lAgencies(0).AmountBreastfeeding), _
                                                        OperatorType.IsInList, pBreastfeedingAmountIDs), InterviewAgencys)
        End If

        '
        ' Check if participant has "match" questions
        '
        Dim lQuestion As InterviewQuestion
        ' lQuestions stays Nothing when the package holds no questions. Every later step that
        ' tests lQuestions IsNot Nothing is then skipped, so answers, interviews and risk factors
        ' are not pruned by question at all. A list that exists but was filtered down to empty
        ' makes those same steps clear their targets instead.
        Dim lQuestions As InterviewQuestions = Nothing
        If mQuestions IsNot Nothing AndAlso mQuestions.Count > 0 Then
            ' Questions are gathered into a new InterviewQuestions, each added as lQuestion.Copy,
            ' rather than through one ObjectTranslator.Copy of the whole collection as is done for
            ' agencies, answers, interviews and risk factors.
            lQuestions = New InterviewQuestions
            For indCurrent As Int32 = 0 To mQuestions.Count - 1
                lQuestion = CType(mQuestions(indCurrent), InterviewQuestion)
                ' Entries that are Nothing are skipped and never reach the result.
                If lQuestion IsNot Nothing Then

                    ' need to check the date with our range...
                    Dim lQuestionEffectiveDateOK As Boolean = Common.Utilities.CheckBeforeAfter(lQuestion.EffectiveDate, pQuestionEffectiveBefore, pQuestionEffectiveAfter)
                    Dim lQuestionEndDateOK As Boolean = Common.Utilities.CheckBeforeAfter(lQuestion.EndDate, pQuestionEndsBefore, pQuestionEndsAfter)
                    ' The nested Ifs act as an AND: a question is added only when its
                    ' EffectiveDate passes the effective-date bounds and its EndDate passes the
                    ' end-date bounds.
                    If lQuestionEffectiveDateOK Then
                        If lQuestionEndDateOK Then
                            lQuestions.Add(lQuestion.Copy)
                        End If
                    End If


                End If
            Next
        End If

        '
        ' Check if participant has "match" questions(based on question IDs)
        '
        If (Not String.IsNullOrEmpty(pQuestionIDs)) _
          AndAlso (lQuestions IsNot Nothing) _
          AndAlso lQuestions.Count > 0 Then
            ' The same pQuestionIDs value is reused later on answers by their InterviewQuestionID,
            ' so an answer can pass that step only if its question ID was requested.
            lQuestions = CType(Common.Utilities.FilterCollection(lQuestions, Common.Utilities.GetPropertyName(Function() lQuestions(0).InterviewQuestionID), _
                                                OperatorType.IsInList, pQuestionIDs), InterviewQuestions)
        End If

        '
        ' Check if participant has "match" questions(based on interview IDs)
        '
        If (Not String.IsNullOrEmpty(pInterviewIDs)) _
          AndAlso (lQuestions IsNot Nothing) _
          AndAlso lQuestions.Count > 0 Then
            lQuestions = CType(Common.Utilities.FilterCollection(lQuestions, Common.Utilities.GetPropertyName(Function() lQuestions(0).InterviewID), _
                                                OperatorType.IsInList, pInterviewIDs), InterviewQuestions)
        End If

        '
        ' Check if participant has "match" questions(based on question types)
        '
        If (Not String.IsNullOrEmpty(pQuestionTypes)) _
          AndAlso (lQuestions IsNot Nothing) _
          AndAlso lQuestions.Count > 0 Then
            lQuestions = CType(Common.Utilities.FilterCollection(lQuestions, Common.Utilities.GetPropertyName(Function() lQuestions(0).QuestionType), _
                                                OperatorType.IsInList, pQuestionTypes), InterviewQuestions)
        End If

        '
        ' Check if participant has "match" questions(based on answer types)
        '
        If (Not String.IsNullOrEmpty(pAnswerTypes)) _
          AndAlso (lQuestions IsNot Nothing) _
          AndAlso lQuestions.Count > 0 Then
            ' pAnswerTypes is tested against each question's AnswerType, so it narrows questions
            ' and not answers; answers feel it only through the later question-to-answer pruning.
            lQuestions = CType(Common.Utilities.FilterCollection(lQuestions, Common.Utilities.GetPropertyName(Function() lQuestions(0).AnswerType), _
                                                OperatorType.IsInList, pAnswerTypes), InterviewQuestions)
        End If

        '
        ' Check if participant has "match" questions names
        '
        Dim lQuestionNames As InterviewNames = Nothing
        If (Not String.IsNullOrEmpty(pQuestionName)) _
          AndAlso (mQuestionNames IsNot Nothing) _
          AndAlso mQuestionNames.Count > 0 Then
            ' The name lookup is filtered on Description with OperatorType.Matches, applied to an
            ' ObjectTranslator.Copy of mQuestionNames. lQuestionNames stays Nothing when no name
            ' is given or when mQuestionNames is Nothing or empty.
            lQuestionNames = CType(Common.Utilities.FilterCollection(ObjectTranslator.Copy(mQuestionNames), Common.Utilities.GetPropertyName(Function() mQuestionNames(0).Description), _
                                        OperatorType.Matches, pQuestionName), InterviewNames)
        End If

        '
        ' Extract IDs and filter Questions based on that
        '
        If (Not String.IsNullOrEmpty(pQuestionName)) _
                  AndAlso (lQuestionNames IsNot Nothing) _
                  AndAlso (lQuestions IsNot Nothing) Then
            ' There are three outcomes. If the lookup matched, the IDs of the matched entries
            ' become the value list for InterviewNameID. If it ran but matched nothing, no
            ' question can qualify and the list is emptied. If it never ran, lQuestionNames is
            ' Nothing, this block is skipped, and the name criterion removes nothing. For example,
            ' names with ID 4 and 7 matching pQuestionName leave only questions whose
            ' InterviewNameID is 4 or 7.
            If (lQuestionNames.Count > 0) Then
                Dim lValueList As Object() = Common.Utilities.BuildValueList(lQuestionNames, Common.Utilities.GetPropertyName(Function() lQuestionNames(0).ID))
                lQuestions = CType(Common.Utilities.FilterCollection(lQuestions, Common.Utilities.GetPropertyName(Function() lQuestions(0).InterviewNameID), _
                                                OperatorType.IsInList, lValueList), InterviewQuestions)
            Else ' Proven no match, remove all
                lQuestions.Clear()
            End If
        End If

        '
        ' Check if participant has "match" questions texts
        '
        Dim lQuestionTexts As InterviewTexts = Nothing
        If (Not String.IsNullOrEmpty(pQuestionText)) _
          AndAlso (mQuestionTexts IsNot Nothing) _
          AndAlso mQuestionTexts.Count > 0 Then
            lQuestionTexts = CType(Common.Utilities.FilterCollection(ObjectTranslator.Copy(mQuestionTexts), Common.Utilities.GetPropertyName(Function() mQuestionTexts(0).Description), _
                                            OperatorType.Matches, pQuestionText), InterviewTexts)
        End If

        '
        ' Extract IDs and filter Questions based on that
        '
        If (Not String.IsNullOrEmpty(pQuestionText)) _
                  AndAlso (lQuestionTexts IsNot Nothing) _
                  AndAlso (lQuestions IsNot Nothing) Then
            ' This is the same three-way handling as the name criterion, using the question text
            ' lookup and InterviewTextID. Names and texts are applied one after the other, so when
            ' both are given a question must satisfy both.
            If (lQuestionTexts.Count > 0) Then
                Dim lValueList As Object() = Common.Utilities.BuildValueList(lQuestionTexts, Common.Utilities.GetPropertyName(Function() lQuestionTexts(0).ID))
                lQuestions = CType(Common.Utilities.FilterCollection(lQuestions, Common.Utilities.GetPropertyName(Function() lQuestions(0).InterviewTextID), _
                                                OperatorType.IsInList, lValueList), InterviewQuestions)
            Else ' Proven no match, remove all
                lQuestions.Clear()
            End If
        End If

        '
        ' Check if participant has "match" answer
        '
        Dim lAnswers As InterviewAnswers = CType(ObjectTranslator.Copy(mAnswers), InterviewAnswers)

        '
        ' Check if participant has "match" answers(based on answer IDs)
        '
        If (Not String.IsNullOrEmpty(pAnswerIDs)) _
                AndAlso (lAnswers IsNot Nothing) _
                AndAlso lAnswers.Count > 0 Then
            ' Answers start from ObjectTranslator.Copy(mAnswers) and are narrowed by their own ID
            ' list. They are then narrowed by pQuestionIDs and pInterviewIDs, the same lists
            ' already applied to questions and agencies.
            lAnswers = CType(Common.Utilities.FilterCollection(lAnswers, Common.Utilities.GetPropertyName(Function() lAnswers(0).InterviewAnswerID), _
                                                        OperatorType.IsInList, pAnswerIDs), InterviewAnswers)
        End If

        '
        ' Check if participant has "match" answers(based on question IDs)
        '
        If (Not String.IsNullOrEmpty(pQuestionIDs)) _
                AndAlso (lAnswers IsNot Nothing) _
                AndAlso lAnswers.Count > 0 Then
            lAnswers = CType(Common.Utilities.FilterCollection(lAnswers, Common.Utilities.GetPropertyName(Function() lAnswers(0).InterviewQuestionID), _
                                                        OperatorType.IsInList, pQuestionIDs), InterviewAnswers)
        End If

        '
        ' Check if participant has "match" answers(based on interview IDs)
        '
        If (Not String.IsNullOrEmpty(pInterviewIDs)) _
                AndAlso (lAnswers IsNot Nothing) _
                AndAlso lAnswers.Count > 0 Then
            lAnswers = CType(Common.Utilities.FilterCollection(lAnswers, Common.Utilities.GetPropertyName(Function() lAnswers(0).InterviewID), _
                                                        OperatorType.IsInList, pInterviewIDs), InterviewAnswers)
        End If

        '
        ' Check if participant has "match" answers(based on answer's active flag)
        '
        If pAnswerActive <> TriState.UseDefault Then
            If (lAnswers IsNot Nothing) AndAlso lAnswers.Count > 0 Then
                ' TriState.True keeps answers whose Active equals True, and TriState.False keeps
                ' those whose Active equals False. Here FilterCollection receives a single Boolean
                ' with IsEqualTo rather than a value list.
                Dim lActive As Boolean = (pAnswerActive = TriState.True)
                lAnswers = CType(Common.Utilities.FilterCollection(lAnswers, Common.Utilities.GetPropertyName( _
                    Function() lAnswers(0).Active), OperatorType.IsEqualTo, lActive), InterviewAnswers)
            End If
        End If

        '
        ' Check if participant has "match" answers texts
        '
        Dim lAnswerTexts As InterviewTexts = Nothing
        If (Not String.IsNullOrEmpty(pAnswerText)) _
                AndAlso (mAnswerTexts IsNot Nothing) _
                AndAlso mAnswerTexts.Count > 0 Then
            ' As with the question lookups, a Nothing or empty mAnswerTexts leaves lAnswerTexts
            ' Nothing, and the answer-text criterion then removes no answers.
            lAnswerTexts = CType(Common.Utilities.FilterCollection(ObjectTranslator.Copy(mAnswerTexts), Common.Utilities.GetPropertyName(Function() mAnswerTexts(0).Description), _
                                        OperatorType.Matches, pAnswerText), InterviewTexts)
        End If

        '
        ' Extract IDs and filter Answers based on that
        '
        If (Not String.IsNullOrEmpty(pAnswerText)) _
                          AndAlso (lAnswerTexts IsNot Nothing) _
                          AndAlso (lAnswers IsNot Nothing) Then
            ' Matched answer-text entries are linked to answers through InterviewTextID. When the
            ' lookup ran but matched nothing, all answers are cleared.
            If (lAnswerTexts.Count > 0) Then
                Dim lValueList As Object() = Common.Utilities.BuildValueList(lAnswerTexts, Common.Utilities.GetPropertyName(Function() lAnswerTexts(0).ID))
                lAnswers = CType(Common.Utilities.FilterCollection(lAnswers, Common.Utilities.GetPropertyName(Function() lAnswers(0).InterviewTextID), _
                                                OperatorType.IsInList, lValueList), InterviewAnswers)
            Else ' Proven no match, remove all
                lAnswers.Clear()
            End If
        End If

        '
        ' Eliminate answers not based on corresponding questions
        '
        If (lQuestions IsNot Nothing) AndAlso (lAnswers IsNot Nothing) _
                AndAlso (lAnswers.Count > 0) Then
            ' From here on the collections are pruned against one another. Answers keep only those
            ' whose InterviewQuestionID belongs to a surviving question, so question-only criteria
            ' such as the date range or pQuestionTypes also reach answers. For example, if the
            ' date range leaves questions 5 and 9, an answer to question 12 is dropped here.
            If (lQuestions.Count > 0) Then
                Dim lValueList As Object() = Common.Utilities.BuildValueList(lQuestions, Common.Utilities.GetPropertyName(Function() lQuestions(0).InterviewQuestionID))
                lAnswers = CType(Common.Utilities.FilterCollection(lAnswers, Common.Utilities.GetPropertyName(Function() lAnswers(0).InterviewQuestionID), _
                                               OperatorType.IsInList, lValueList), InterviewAnswers)
            Else ' Proven no match, remove all
                lAnswers.Clear()
            End If
        End If


        '
        ' Eliminate answers not based on corresponding agencies
        '
        If (lAgencies IsNot Nothing) AndAlso (lAnswers IsNot Nothing) _
                AndAlso (lAnswers.Count > 0) Then
            ' Answers are tied to agencies through InterviewID, not through an agency ID. This
            ' runs before agencies are pruned by interviews below, so answers are checked against
            ' the agency list as it stands at this point, and reordering these steps changes which
            ' answers survive.
            If (lAgencies.Count > 0) Then
                Dim lValueList As Object() = Common.Utilities.BuildValueList(lAgencies, Common.Utilities.GetPropertyName(Function() lAgencies(0).InterviewID))
                lAnswers = CType(Common.Utilities.FilterCollection(lAnswers, Common.Utilities.GetPropertyName(Function() lAnswers(0).InterviewID), _
                                               OperatorType.IsInList, lValueList), InterviewAnswers)
            Else ' Proven no match, remove all
                lAnswers.Clear()
            End If
        End If
        '
        ' Check if participant has "match" Interviews
        '
        Dim lInterviews As Interviews = CType(ObjectTranslator.Copy(mInterviews), Interviews)

        '
        ' Eliminate questions not based on corresponding Interviews 
        '
        If (lQuestions IsNot Nothing) AndAlso (lInterviews IsNot Nothing) _
                    AndAlso (lInterviews.Count > 0) Then
            ' An interview is kept only if some surviving question carries its InterviewID, and an
            ' empty question list clears all interviews. For example, questions left with
            ' InterviewID 10 give a value list holding 10, and interviews 10, 20 and 30 shrink to
            ' 10.
            If (lQuestions.Count > 0) Then
                Dim lValueList As Object() = Common.Utilities.BuildValueList(lQuestions, Common.Utilities.GetPropertyName(Function() lQuestions(0).InterviewID))
                lInterviews = CType(Common.Utilities.FilterCollection(lInterviews, Common.Utilities.GetPropertyName(Function() lInterviews(0).InterviewID), _
                                                   OperatorType.IsInList, lValueList), Interviews)
            Else ' Proven no match, remove all
                lInterviews.Clear()
            End If
        End If

        '
        ' Eliminate Interviews not based on corresponding Agencies 
        '
        If (lInterviews IsNot Nothing) AndAlso (lAgencies IsNot Nothing) _
                    AndAlso (lAgencies.Count > 0) Then
            ' Agencies are narrowed to those whose InterviewID is still among the interviews, so
            ' question criteria reach agencies through the interview list. The guard tests
            ' lAgencies.Count rather than lInterviews.Count, which lets the Else branch clear the
            ' agencies when no interview survived.
            If (lInterviews.Count > 0) Then
                Dim lValueList As Object() = Common.Utilities.BuildValueList(lInterviews, Common.Utilities.GetPropertyName(Function() lInterviews(0).InterviewID))
                lAgencies = CType(Common.Utilities.FilterCollection(lAgencies, Common.Utilities.GetPropertyName(Function() lAgencies(0).InterviewID), _
                                                   OperatorType.IsInList, lValueList), InterviewAgencys)
            Else ' Proven no match, remove all
                lAgencies.Clear()
            End If
        End If

        '
        ' Check if participant has "match" risk factors
        '
        Dim lRiskFactors As InterviewAgencyRiskFactors = CType(ObjectTranslator.Copy(mRiskFactors), InterviewAgencyRiskFactors)

        '
        ' Eliminate Interview Agencies not based on corresponding risk factors 
        '
        If (lAgencies IsNot Nothing) AndAlso (lRiskFactors IsNot Nothing) _
                    AndAlso (lRiskFactors.Count > 0) Then
            ' Risk factors take no direct criteria. They are pruned four times, against the
            ' surviving agencies, interviews, questions and answers, each time by a matching ID
            ' property. An empty source collection clears the risk factors, while a source that is
            ' Nothing skips that step.
            If (lAgencies.Count > 0) Then
                Dim lValueList As Object() = Common.Utilities.BuildValueList(lAgencies, Common.Utilities.GetPropertyName(Function() lAgencies(0).InterviewAgencyID))
                lRiskFactors = CType(Common.Utilities.FilterCollection(lRiskFactors, Common.Utilities.GetPropertyName(Function() lRiskFactors(0).InterviewAgencyID), _
                                                    OperatorType.IsInList, lValueList), InterviewAgencyRiskFactors)
            Else ' Proven no match, remove all
                lRiskFactors.Clear()
            End If
        End If

        '
        ' Eliminate Interviews not based on corresponding risk factors
        '
        If (lInterviews IsNot Nothing) AndAlso (lRiskFactors IsNot Nothing) _
                    AndAlso (lRiskFactors.Count > 0) Then
            If (lInterviews.Count > 0) Then
                Dim lValueList As Object() = Common.Utilities.BuildValueList(lInterviews, Common.Utilities.GetPropertyName(Function() lInterviews(0).InterviewID))
                ' For example, a risk factor with InterviewAgencyID 3 and InterviewID 20 is
                ' dropped here if interview 20 was removed, even though agency 3 survived the
                ' previous step.
                lRiskFactors = CType(Common.Utilities.FilterCollection(lRiskFactors, Common.Utilities.GetPropertyName(Function() lRiskFactors(0).InterviewID), _
                                                    OperatorType.IsInList, lValueList), InterviewAgencyRiskFactors)
            Else ' Proven no match, remove all
                lRiskFactors.Clear()
            End If
        End If

        '
        ' Eliminate Questions not based on corresponding risk factors
        '
        If (lQuestions IsNot Nothing) AndAlso (lRiskFactors IsNot Nothing) _
                    AndAlso (lRiskFactors.Count > 0) Then
            If (lQuestions.Count > 0) Then
                Dim lValueList As Object() = Common.Utilities.BuildValueList(lQuestions, Common.Utilities.GetPropertyName(Function() lQuestions(0).InterviewQuestionID))
                lRiskFactors = CType(Common.Utilities.FilterCollection(lRiskFactors, Common.Utilities.GetPropertyName(Function() lRiskFactors(0).InterviewQuestionID), _
                                                    OperatorType.IsInList, lValueList), InterviewAgencyRiskFactors)
            Else ' Proven no match, remove all
                lRiskFactors.Clear()
            End If
        End If

        '
        ' Eliminate answers not based on corresponding risk factors
        '
        If (lAnswers IsNot Nothing) AndAlso (lRiskFactors IsNot Nothing) _
                    AndAlso (lRiskFactors.Count > 0) Then
            If (lAnswers.Count > 0) Then
                Dim lValueList As Object() = Common.Utilities.BuildValueList(lAnswers, Common.Utilities.GetPropertyName(Function() lAnswers(0).InterviewAnswerID))
                ' This matches on InterviewAnswerID and is the last link. A risk factor survives
                ' only when its agency, interview, question and answer each passed every pruning
                ' step that ran.
                lRiskFactors = CType(Common.Utilities.FilterCollection(lRiskFactors, Common.Utilities.GetPropertyName(Function() lRiskFactors(0).InterviewAnswerID), _
                                                    OperatorType.IsInList, lValueList), InterviewAgencyRiskFactors)
            Else ' Proven no match, remove all
                lRiskFactors.Clear()
            End If
        End If
        '
        ' Return adjusted package
        '
        ' Prepare return
        '
        Dim lReturnPackage As New InterviewAgencyPackage
        ' The filtered locals become the contents of the new package; no step assigns back to the
        ' m fields of this instance.
        lReturnPackage.Agencies = lAgencies
        lReturnPackage.Interviews = lInterviews
        lReturnPackage.Questions = lQuestions
        lReturnPackage.Answers = lAnswers
        ' The lookups are returned as copies of the full mQuestionNames, mQuestionTexts and
        ' mAnswerTexts, not as the filtered lQuestionNames, lQuestionTexts or lAnswerTexts. The
        ' returned package therefore holds every name and text entry, whether or not a name or
        ' text criterion was given.
        lReturnPackage.QuestionNames = CType(ObjectTranslator.Copy(mQuestionNames), InterviewNames)
        lReturnPackage.QuestionTexts = CType(ObjectTranslator.Copy(mQuestionTexts), InterviewTexts)
        lReturnPackage.AnswerTexts = CType(ObjectTranslator.Copy(mAnswerTexts), InterviewTexts)
        lReturnPackage.RiskFactors = lRiskFactors
        ' Assigning to the function name sets the return value; nothing runs after it.
        Search = lReturnPackage

    End Function

#End Region


End Class
