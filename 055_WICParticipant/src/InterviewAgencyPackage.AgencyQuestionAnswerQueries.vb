' Looks up agencies, interview questions, answers and risk factors by scanning the package's
' in-memory lists mAgencies, mQuestions, mAnswers and mRiskFactors. An InterviewAgencyID is first
' resolved to its agency or its InterviewID, and that InterviewID is the key that filters
' questions, answers and risk factors. GetAnswers and GetRiskFactors share one cascading filter in
' which a zero argument means "any". CopyQuestion uses these lookups to build a new question from
' an existing one, re-keys copies of its answers and their risk factors, and appends them all to
' the Questions, Answers and RiskFactors collections.
#Region "Imports"
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Text
Imports WIC.Common
#End Region

Partial Public Class InterviewAgencyPackage

#Region "Class-Level Variables"

    'RiskFactor collection

#End Region

#Region "Public Methods - Agencies"

    ''' <summary>
    ''' Returns the first agency in mAgencies whose InterviewAgencyID matches, or Nothing when the
    ''' list is null, empty or has no match; because the scan is linear, the earliest entry wins if
    ''' IDs repeat.
    ''' </summary>
    Public Function GetAgency(ByVal InterviewAgencyID As Integer) As InterviewAgency

        If (Not Me.mAgencies Is Nothing AndAlso Me.mAgencies.Count > 0) Then
            Dim oAgency As InterviewAgency
            Dim i As Integer

            For i = 0 To Me.mAgencies.Count - 1
                oAgency = Me.mAgencies(i)

                If (oAgency.InterviewAgencyID = InterviewAgencyID) Then
                    Return oAgency
                End If
            Next
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Returns the first agency matching all three criteria, or Nothing.
    ''' </summary>
    Public Function GetAgency(ByVal WicStatus As String, ByVal AgeCategory As String, ByVal AmountBreastfeeding As String) As InterviewAgency

        If (Not Me.mAgencies Is Nothing AndAlso Me.mAgencies.Count > 0) Then
            ' Prefixing String.Empty turns a Nothing argument or property into "", so Nothing and
            ' empty compare equal; for example, a null AmountBreastfeeding matches an agency whose
            ' AmountBreastfeeding is "". AgeCategory is compared against AgeCategoryID as text.
            WicStatus = String.Empty & WicStatus
            AgeCategory = String.Empty & AgeCategory
            AmountBreastfeeding = String.Empty & AmountBreastfeeding

            Dim oAgency As InterviewAgency
            Dim i As Integer

            For i = 0 To Me.mAgencies.Count - 1
                oAgency = Me.mAgencies(i)

                If (WicStatus = String.Empty & oAgency.WICStatus AndAlso _
                    AgeCategory = String.Empty & oAgency.AgeCategoryID AndAlso _
                    AmountBreastfeeding = String.Empty & oAgency.AmountBreastfeeding) Then
                    Return oAgency
                End If
            Next
        End If

        Return Nothing

    End Function

#End Region

#Region "Public Methods - Questions"


    ''' <summary>
    ''' Returns the questions in the agency's interview that have at least one answer whose
    ''' NextInterviewQuestionID points at the given question, i.e. the questions that lead to it.
    ''' The result is never Nothing; it is empty when the target question is not found or there are
    ''' no answers.
    ''' </summary>
    Public Function GetTargettingQuestions(ByVal InterviewAgencyID As Integer, ByVal InterviewQuestionID As Integer) As WIC.Common.InterviewQuestions

        Dim oQuestions As New WIC.Common.InterviewQuestions
        Dim oTargetingQuestion As WIC.Common.InterviewQuestion = GetQuestion(InterviewAgencyID, InterviewQuestionID)

        If (Not oTargetingQuestion Is Nothing AndAlso _
            Not Me.mAnswers Is Nothing AndAlso _
            Me.mAnswers.Count > 0) Then
            ' Distinct source question IDs are gathered first, so each predecessor is looked up
            ' only once. For example, answers on Q3→7, Q3→7 and Q5→7 give [3, 5].
            Dim oNextQuestionIDs As New List(Of Integer)
            Dim j As Integer
            Dim value As Boolean
            Dim oAnswer As WIC.Common.InterviewAnswer
            Dim oQuestion As WIC.Common.InterviewQuestion

            For j = 0 To Me.mAnswers.Count - 1
                oAnswer = Me.mAnswers(j)

                If (oAnswer.InterviewID = oTargetingQuestion.InterviewID) Then
                    value = False
                    ' A NextInterviewQuestionID of 0 means the answer leads nowhere, so such an
                    ' answer is never counted as pointing at the target.
                    If (oAnswer.NextInterviewQuestionID <> 0) Then
                        If (oAnswer.NextInterviewQuestionID = oTargetingQuestion.InterviewQuestionID) Then
                            value = True
                        End If
                    End If

                    If (value AndAlso Not oNextQuestionIDs.Contains(CInt(oAnswer.InterviewQuestionID))) Then
                        oNextQuestionIDs.Add(CInt(oAnswer.InterviewQuestionID))
                    End If
                End If
            Next

            ' Each collected ID is resolved through GetQuestion for the same agency. IDs with no
            ' matching question are skipped, and Contains stops the same question object from
            ' being added twice.
            For Each nextQuestionID As Integer In oNextQuestionIDs
                oQuestion = GetQuestion(InterviewAgencyID, nextQuestionID)

                If (Not oQuestion Is Nothing) Then
                    If Not oQuestions.Contains(oQuestion) Then
                        oQuestions.Add(oQuestion)
                    End If
                End If
            Next

        End If

        Return oQuestions

    End Function

    ''' <summary>
    ''' Resolves the agency to its InterviewID and returns the first question in mQuestions with
    ''' that InterviewID and question ID. Returns Nothing if the agency or the question is missing.
    ''' </summary>
    Public Function GetQuestion(ByVal InterviewAgencyID As Integer, ByVal InterviewQuestionID As Integer) As WIC.Common.InterviewQuestion

        Dim oAgency As InterviewAgency = GetAgency(InterviewAgencyID)

        If (Not oAgency Is Nothing AndAlso _
            Not Me.mQuestions Is Nothing AndAlso _
            Me.mQuestions.Count > 0) Then
            For Each oQuestion As WIC.Common.InterviewQuestion In Me.mQuestions
                If (oQuestion.InterviewID = oAgency.InterviewID AndAlso oQuestion.InterviewQuestionID = InterviewQuestionID) Then
                    Return oQuestion
                End If
            Next
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Creates a new question from an existing one in the agency's interview, along with copies of
    ''' its answers and their risk factors re-keyed to new IDs. Returns Nothing when the source
    ''' question is not found.
    ''' </summary>
    Public Function CopyQuestion(ByVal InterviewAgencyID As Integer, ByVal InterviewQuestionID As Integer) As WIC.Common.InterviewQuestion

        Dim oQuestion As WIC.Common.InterviewQuestion = GetQuestion(InterviewAgencyID, InterviewQuestionID)

        If (Not oQuestion Is Nothing) Then
            ' When HasDuplicateAgencyData is true, BranchInterviewAgency runs first. The source is
            ' then fetched again instead of reusing oQuestion, so the copy is taken from the data
            ' as it stands after branching.
            If HasDuplicateAgencyData(InterviewAgencyID) Then
                BranchInterviewAgency(InterviewAgencyID)
            End If

            oQuestion = CType(WIC.Common.ObjectTranslator.Copy(GetQuestion(InterviewAgencyID, InterviewQuestionID)), WIC.Common.InterviewQuestion)

            If (Not oQuestion Is Nothing) Then
                ' New IDs come from GetNextValue, keyed by the type name. The copy starts as not
                ' required, effective today, with EndDate at MinValue and a sort value from
                ' GetNextQuestionSortValue. The modify fields mirror the create fields.
                oQuestion.InterviewQuestionID = GetNextValue(GetType(WIC.Common.InterviewQuestion).Name)
                oQuestion.RequireAnswer = False
                oQuestion.EffectiveDate = DateTime.Today
                oQuestion.EndDate = DateTime.MinValue
                oQuestion.SortValue = GetNextQuestionSortValue(InterviewAgencyID)
                oQuestion.CreateDate = DateTime.MinValue
                oQuestion.CreateUserID = WIC.Common.Utilities.GetModifyUserID()
                oQuestion.ModifyDate = oQuestion.CreateDate
                oQuestion.ModifyUserID = oQuestion.CreateUserID
                Me.Questions.Add(oQuestion)

                ' An InterviewAnswerID of 0 selects every answer of the source question.
                Dim oAnswers As WIC.Common.InterviewAnswers = CType(WIC.Common.ObjectTranslator.Copy(GetAnswers(InterviewAgencyID, 0, InterviewQuestionID, 0)), WIC.Common.InterviewAnswers)

                If (Not oAnswers Is Nothing AndAlso oAnswers.Count > 0) Then
                    Dim oAnswer As WIC.Common.InterviewAnswer
                    Dim i As Integer
                    Dim oRiskFactors As InterviewAgencyRiskFactors
                    Dim j As Integer
                    Dim oRiskFactor As InterviewAgencyRiskFactor

                    For i = 0 To oAnswers.Count - 1
                        oAnswer = oAnswers(i)
                        ' Risk factors are fetched with the answer's old InterviewAnswerID, so
                        ' this must run before the ID is reassigned below; fetched afterwards, the
                        ' lookup would use the new ID and find nothing.
                        oRiskFactors = CType(WIC.Common.ObjectTranslator.Copy(GetRiskFactors(InterviewAgencyID, 0, InterviewQuestionID, oAnswer.InterviewAnswerID)), InterviewAgencyRiskFactors)

                        oAnswer.InterviewQuestionID = oQuestion.InterviewQuestionID
                        oAnswer.InterviewAnswerID = GetNextValue(GetType(WIC.Common.InterviewAnswer).Name)
                        ' Branch targets are cleared, so the copied answers lead to no follow-up
                        ' question.
                        oAnswer.NextInterviewQuestionID = 0
                        oAnswer.CreateDate = oQuestion.CreateDate
                        oAnswer.CreateUserID = oQuestion.CreateUserID
                        oAnswer.ModifyDate = oQuestion.CreateDate
                        oAnswer.ModifyUserID = oQuestion.CreateUserID

                        If (Not oRiskFactors Is Nothing AndAlso oRiskFactors.Count > 0) Then
                            For j = 0 To oRiskFactors.Count - 1
                                oRiskFactor = oRiskFactors(j)
                                ' Each risk factor is re-pointed to the new question and answer
                                ' IDs and given the same audit values as the question.
                                oRiskFactor.InterviewQuestionID = oQuestion.InterviewQuestionID
                                oRiskFactor.InterviewAnswerID = oAnswer.InterviewAnswerID
                                oRiskFactor.CreateDate = oQuestion.CreateDate
                                oRiskFactor.CreateUserID = oQuestion.CreateUserID
                                oRiskFactor.ModifyDate = oQuestion.CreateDate
                                oRiskFactor.ModifyUserID = oQuestion.CreateUserID
                            Next

                            Me.RiskFactors.AddRange(oRiskFactors)
                        End If
                    Next

                    Me.Answers.AddRange(oAnswers)
                End If
            End If
        End If

        Return oQuestion

    End Function

#End Region

#Region "Public Methods - Answers"

    ''' <summary>
    ''' Returns the first answer matching agency, question and answer ID, or Nothing. With
    ''' InterviewAnswerID 0, this is the question's first answer.
    ''' </summary>
    Public Function GetAnswer(ByVal InterviewAgencyID As Integer, ByVal InterviewQuestionID As Integer, ByVal InterviewAnswerID As Integer) As WIC.Common.InterviewAnswer

        Dim oAnswers As WIC.Common.InterviewAnswers = GetAnswers(InterviewAgencyID, 0, InterviewQuestionID, InterviewAnswerID)

        If (Not oAnswers Is Nothing AndAlso oAnswers.Count > 0) Then
            Return oAnswers(0)
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Filters mAnswers by interview, where each zero argument means "no filter". An agency ID is
    ''' translated to its InterviewID only when InterviewID is 0, so an explicit InterviewID takes
    ''' precedence. If no InterviewID results, an empty collection is returned. With question 0,
    ''' every answer in the interview is returned; with a question set and answer 0, every answer of
    ''' that question; with both set, only the exact match. An answer ID given with question 0 is
    ''' ignored. For example, GetAnswers(0, 12, 4, 0) returns every answer of question 4 in
    ''' interview 12.
    ''' </summary>
    Public Function GetAnswers(Optional ByVal InterviewAgencyID As Integer = 0, Optional ByVal InterviewID As Integer = 0, Optional ByVal InterviewQuestionID As Integer = 0, Optional ByVal InterviewAnswerID As Integer = 0) As WIC.Common.InterviewAnswers

        Dim oAnswers As New WIC.Common.InterviewAnswers

        If (InterviewAgencyID <> 0 AndAlso InterviewID = 0) Then
            InterviewID = GetInterviewID(InterviewAgencyID)
        End If

        If (InterviewID <> 0 AndAlso _
            Not Me.mAnswers Is Nothing AndAlso _
            Me.mAnswers.Count > 0) Then
            For Each oAnswer As WIC.Common.InterviewAnswer In Me.mAnswers
                If (oAnswer.InterviewID = InterviewID) Then
                    If (InterviewQuestionID = 0) Then
                        oAnswers.Add(oAnswer)
                    ElseIf (InterviewAnswerID = 0 AndAlso oAnswer.InterviewQuestionID = InterviewQuestionID) Then
                        oAnswers.Add(oAnswer)
                    ElseIf (oAnswer.InterviewQuestionID = InterviewQuestionID AndAlso oAnswer.InterviewAnswerID = InterviewAnswerID) Then
                        oAnswers.Add(oAnswer)
                    End If
                End If
            Next
        End If

        Return oAnswers

    End Function

#End Region

#Region "Public Methods - RiskFactors"
    ''' <summary>
    ''' Returns the distinct RiskFactorIDs on the answer, sorted as text and joined with commas, or
    ''' String.Empty if there are none. For example, B, A, B gives "A,B", and text sorting puts "10"
    ''' before "9".
    ''' </summary>
    Public Function GetRiskFactorIDs(ByVal InterviewAgencyID As Integer, ByVal InterviewQuestionID As Integer, ByVal InterviewAnswerID As Integer) As String
        Dim oRiskFactors As InterviewAgencyRiskFactors
        oRiskFactors = Me.GetRiskFactors(InterviewAgencyID, 0, InterviewQuestionID, InterviewAnswerID)

        If (Not oRiskFactors Is Nothing AndAlso oRiskFactors.Count > 0) Then
            Dim oRiskFactorIDs As List(Of String) = New List(Of String)
            Dim i As Integer
            Dim sb As StringBuilder
            Dim j As Integer

            For i = 0 To oRiskFactors.Count - 1
                If oRiskFactorIDs.Contains(oRiskFactors.Item(i).RiskFactorID) = False Then
                    oRiskFactorIDs.Add(oRiskFactors.Item(i).RiskFactorID)
                End If
            Next

            oRiskFactorIDs.Sort()
            sb = New StringBuilder

            For j = 0 To oRiskFactorIDs.Count - 1
                ' The comma goes before every ID except the first, so the result has no leading or
                ' trailing separator.
                If sb.ToString.Length > 0 Then
                    sb.Append(",")
                End If
                sb.Append(oRiskFactorIDs.Item(j))
            Next

            Return sb.ToString
        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' Applies the same agency-to-interview resolution and cascading zero-means-any filter as
    ''' GetAnswers, here to mRiskFactors.
    ''' </summary>
    Public Function GetRiskFactors(Optional ByVal InterviewAgencyID As Integer = 0, Optional ByVal InterviewID As Integer = 0, Optional ByVal InterviewQuestionID As Integer = 0, Optional ByVal InterviewAnswerID As Integer = 0) As InterviewAgencyRiskFactors

        Dim oRiskFactors As New InterviewAgencyRiskFactors

        If (InterviewAgencyID <> 0 AndAlso InterviewID = 0) Then
            InterviewID = GetInterviewID(InterviewAgencyID)
        End If

        If (InterviewID <> 0 AndAlso _
            Not Me.mRiskFactors Is Nothing AndAlso _
            Me.mRiskFactors.Count > 0) Then
            For Each oRiskFactor As InterviewAgencyRiskFactor In Me.mRiskFactors
                If (oRiskFactor.InterviewID = InterviewID) Then
                    If (InterviewQuestionID = 0) Then
                        oRiskFactors.Add(oRiskFactor)
                    ElseIf (InterviewAnswerID = 0 AndAlso oRiskFactor.InterviewQuestionID = InterviewQuestionID) Then
                        oRiskFactors.Add(oRiskFactor)
                    ElseIf (oRiskFactor.InterviewQuestionID = InterviewQuestionID AndAlso oRiskFactor.InterviewAnswerID = InterviewAnswerID) Then
                        oRiskFactors.Add(oRiskFactor)
                    End If
                End If
            Next
        End If

        Return oRiskFactors

    End Function

#End Region


End Class
