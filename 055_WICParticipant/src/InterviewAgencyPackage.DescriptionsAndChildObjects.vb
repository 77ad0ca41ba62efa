' Gives lookups and edits over the package's in-memory collections of agencies, interviews,
' questions, question names and texts, answers, answer texts and risk factors. GetInterviewID maps
' an agency to its interview, and both the duplicate check and the answer exchange build on that
' mapping; an exchange first branches the agency when another agency shares its interview. The
' GetDescriptions overloads turn coded fields into display text, through the LocalCache reference
' dictionaries or by searching the package's own name and text collections, and return pairs keyed
' by property name. The shared XML helpers return three lists that line up by index. The
' child-object getters scan a collection in order and return the first match or Nothing.
#Region "InterviewAgencyPackage class"

Partial Public Class InterviewAgencyPackage

#Region "Exchange answer for duplicate answers"

    ''' <summary>
    ''' Swaps the SortValue of two answers to the same question in the agency's interview and gives
    ''' both the same modify stamp. Despite the copy wording, nothing else is copied. If the from
    ''' answer has sort 3 and the to answer has sort 5, they end with 5 and 3. Returns True only
    ''' when both answers were found.
    ''' </summary>
    Public Function ExchangeAnswer(ByVal InterviewAgencyID As Integer, ByVal InterviewQuestionID As Integer, ByVal CopyFromAnswerID As Integer, ByVal CopyToAnswerID As Integer) As Boolean
        Dim retval As Boolean = False

        ' With no agencies or no answers the method returns False at once, and no branching
        ' happens.
        If Me.mAgencies IsNot Nothing AndAlso Me.mAgencies.Count > 0 AndAlso
                Me.mAnswers IsNot Nothing AndAlso Me.mAnswers.Count > 0 Then
            ' The branch runs before the interview ID is read below, so the lookup sees any change
            ' the branch makes to this agency's InterviewID.
            If Me.HasDuplicateAgencyData(InterviewAgencyID) = True Then
                Me.BranchInterviewAgency(InterviewAgencyID)
            End If

            ' GetInterviewID returns 0 when no agency has this ID, and that case is skipped.
            Dim interviewID As Integer = Me.GetInterviewID(InterviewAgencyID)

            If interviewID <> 0 Then
                Dim copyFromAnswer As Common.InterviewAnswer = Nothing
                Dim copyToAnswer As Common.InterviewAnswer = Nothing

                ' The two answers may turn up in either order, so the pair is tested after every
                ' match, and the loop stops at the first complete pair.
                For i As Integer = 0 To Me.mAnswers.Count - 1
                    Dim answer As Common.InterviewAnswer = Me.mAnswers(i)

                    If answer.InterviewID = interviewID AndAlso answer.InterviewQuestionID = InterviewQuestionID Then
                        ' Because of the ElseIf, equal from and to IDs only ever fill
                        ' copyFromAnswer, so the swap never happens and the result stays False.
                        If answer.InterviewAnswerID = CopyFromAnswerID Then
                            copyFromAnswer = answer
                        ElseIf answer.InterviewAnswerID = CopyToAnswerID Then
                            copyToAnswer = answer
                        End If

                        If copyFromAnswer IsNot Nothing AndAlso copyToAnswer IsNot Nothing Then
                            ' In spite of its name, this holds the to answer's original sort
                            ' value, kept as the temporary for the swap.
                            Dim copyFromSortValue As Integer = copyToAnswer.SortValue

                            copyToAnswer.SortValue = copyFromAnswer.SortValue
                            ' DateTime.Now is read once, and the from answer copies this value
                            ' below, so both rows carry the same timestamp and user.
                            copyToAnswer.ModifyDate = DateTime.Now
                            copyToAnswer.ModifyUserID = Common.Utilities.GetModifyUserID()

                            copyFromAnswer.SortValue = copyFromSortValue
                            copyFromAnswer.ModifyDate = copyToAnswer.ModifyDate
                            copyFromAnswer.ModifyUserID = copyToAnswer.ModifyUserID

                            retval = True

                            Exit For
                        End If
                    End If
                Next
            End If
        End If

        Return retval
    End Function

#End Region

#Region "Duplicate interview agency functions"

    ''' <summary>
    ''' True when some other agency, one with a different ID, points at the same interview. Null
    ''' entries are skipped. An unknown agency resolves to interview 0 and gives False.
    ''' </summary>
    Public Function HasDuplicateAgencyData(ByVal InterviewAgencyID As Integer) As Boolean
        If Me.mAgencies IsNot Nothing Then
            Dim interviewID As Integer = Me.GetInterviewID(InterviewAgencyID)

            If interviewID <> 0 Then
                For i As Integer = 0 To Me.mAgencies.Count - 1
                    Dim agency As InterviewAgency = Me.mAgencies(i)

                    If agency IsNot Nothing AndAlso
                            agency.InterviewAgencyID <> InterviewAgencyID AndAlso
                            agency.InterviewID = interviewID Then
                        Return True
                    End If
                Next
            End If
        End If

        Return False
    End Function

#End Region

#Region "XML Helper functions"

    ''' <summary>
    ''' The three XML helpers must keep the same order, because entry n of each list describes the
    ''' same table. Each name is the property name read through a lambda on a throwaway instance, so
    ''' renaming a property changes the table name.
    ''' </summary>
    Public Shared Function GetXmlTableNames() As List(Of String)
        Dim obj As New InterviewAgencyPackage
        Dim retval As New List(Of String)

        ' Note: The root node of the XML file represents the datamembers of this object...

        With retval
            .Add(Common.Utilities.GetPropertyName(Function() obj.Agencies))
            .Add(Common.Utilities.GetPropertyName(Function() obj.Interviews))
            .Add(Common.Utilities.GetPropertyName(Function() obj.Questions))
            .Add(Common.Utilities.GetPropertyName(Function() obj.QuestionNames))
            .Add(Common.Utilities.GetPropertyName(Function() obj.QuestionTexts))
            .Add(Common.Utilities.GetPropertyName(Function() obj.Answers))
            .Add(Common.Utilities.GetPropertyName(Function() obj.AnswerTexts))
            .Add(Common.Utilities.GetPropertyName(Function() obj.RiskFactors))
        End With

        Return retval
    End Function

    Public Shared Function GetXmlTableTypes() As List(Of Type)
        Dim obj As New InterviewAgencyPackage
        Dim retval As New List(Of Type)

        ' Note: The root node of the XML file represents the datamembers of this object...

        With retval
            ' QuestionTexts and AnswerTexts share the InterviewTexts type, so a type alone cannot
            ' tell those tables apart. The name at the same index does.
            .Add(GetType(InterviewAgencys))
            .Add(GetType(Common.Interviews))
            .Add(GetType(Common.InterviewQuestions))
            .Add(GetType(Common.InterviewNames))
            .Add(GetType(Common.InterviewTexts))
            .Add(GetType(Common.InterviewAnswers))
            .Add(GetType(Common.InterviewTexts))
            .Add(GetType(InterviewAgencyRiskFactors))
        End With

        Return retval
    End Function

    Public Shared Function GetXmlRowTypes() As List(Of Type)
        Dim obj As New InterviewAgencyPackage
        Dim retval As New List(Of Type)

        ' Note: The root node of the XML file represents the datamembers of this object...

        With retval
            ' Row types follow the same order as the table types above; both text tables again use
            ' InterviewText.
            .Add(GetType(InterviewAgency))
            .Add(GetType(Common.Interview))
            .Add(GetType(Common.InterviewQuestion))
            .Add(GetType(Common.InterviewName))
            .Add(GetType(Common.InterviewText))
            .Add(GetType(Common.InterviewAnswer))
            .Add(GetType(Common.InterviewText))
            .Add(GetType(InterviewAgencyRiskFactor))
        End With

        Return retval
    End Function

#End Region

#Region "Get descriptions"

    ''' <summary>
    ''' A null item gives an empty collection. Each pair is keyed by the property's name. WICStatus
    ''' feeds the age-category lookup as well, so the age-category text depends on the status too.
    ''' </summary>
    Public Function GetDescriptions(ByVal item As InterviewAgency) As Common.KeyValuePairCollection
        Dim retval As New Common.KeyValuePairCollection

        If item IsNot Nothing Then
            Dim status As String = LocalCache.ReferenceDictionary.WicStatus.GetDescription(item.WICStatus)
            Dim ageCategory As String = LocalCache.ReferenceDictionary.AgeCategory.GetDescription(item.WICStatus, item.AgeCategoryID, False)
            Dim breastfeedingAmount As String = LocalCache.ReferenceDictionary.BreastfeedingAmount.GetDescription(item.AmountBreastfeeding)

            retval.Add(New Common.KeyValuePair(Common.Utilities.GetPropertyName(Function() item.WICStatus), status))
            retval.Add(New Common.KeyValuePair(Common.Utilities.GetPropertyName(Function() item.AgeCategoryID), ageCategory))
            retval.Add(New Common.KeyValuePair(Common.Utilities.GetPropertyName(Function() item.AmountBreastfeeding), breastfeedingAmount))
        End If

        Return retval
    End Function

    ''' <summary>
    ''' Same pattern with a single pair: the interview type's description keyed by the InterviewType
    ''' property name.
    ''' </summary>
    Public Function GetDescriptions(ByVal Item As Common.Interview) As Common.KeyValuePairCollection
        Dim retval As New Common.KeyValuePairCollection

        If Item IsNot Nothing Then
            Dim interviewTypeDescription As String = LocalCache.ReferenceDictionary.InterviewType.GetDescription(Item.InterviewType)

            retval.Add(New Common.KeyValuePair(Common.Utilities.GetPropertyName(Function() Item.InterviewType), interviewTypeDescription))
        End If

        Return retval
    End Function

    ''' <summary>
    ''' Name and text come from the package's QuestionNames and QuestionTexts, found by an ID
    ''' filter. The first match wins. A zero ID, or no match, leaves that text empty. Type
    ''' descriptions come from the reference dictionaries.
    ''' </summary>
    Public Function GetDescriptions(ByVal Item As Common.InterviewQuestion,
                                    Optional ByVal NameNonBlank As Boolean = False,
                                    Optional ByVal NameIncludesID As Boolean = False) As Common.KeyValuePairCollection
        Dim retval As New Common.KeyValuePairCollection

        If Item IsNot Nothing Then
            Dim questionNameDescription As String = String.Empty
            Dim questionTextDescription As String = String.Empty

            Dim questionNameTag As String = Common.Utilities.GetPropertyName(Function() Item.InterviewNameID)
            Dim questionTextTag As String = Common.Utilities.GetPropertyName(Function() Item.InterviewTextID)
            Dim questionTypeTag As String = Common.Utilities.GetPropertyName(Function() Item.QuestionType)
            Dim answerTypeTag As String = Common.Utilities.GetPropertyName(Function() Item.AnswerType)

            ' Get pretty descriptions...

            If Item.InterviewNameID <> 0 Then
                Dim filters As New DRALENIA.BPDS.DataAccess.Filters

                filters.Add(New DRALENIA.BPDS.DataAccess.Filter(Common.Utilities.GetPropertyName(Function() (New Common.InterviewName).ID), DRALENIA.BPDS.DataAccess.OperatorType.Equal, Item.InterviewNameID), DRALENIA.BPDS.DataAccess.ComparerType.[And])

                Dim names As Common.InterviewNames = DirectCast(Me.QuestionNames.Search(filters), Common.InterviewNames)

                If names.Count > 0 Then
                    questionNameDescription = names(0).Description
                End If
            End If

            If Item.InterviewTextID <> 0 Then
                Dim filters As New DRALENIA.BPDS.DataAccess.Filters

                filters.Add(New DRALENIA.BPDS.DataAccess.Filter(Common.Utilities.GetPropertyName(Function() (New Common.InterviewText).ID), DRALENIA.BPDS.DataAccess.OperatorType.Equal, Item.InterviewTextID), DRALENIA.BPDS.DataAccess.ComparerType.[And])

                Dim texts As Common.InterviewTexts = DirectCast(Me.QuestionTexts.Search(filters), Common.InterviewTexts)

                If texts.Count > 0 Then
                    questionTextDescription = texts(0).Description
                End If
            End If

            Dim questionType As String = LocalCache.ReferenceDictionary.QuestionType.GetDescription(Item.QuestionType)
            Dim answerDescription As String = LocalCache.ReferenceDictionary.AnswerType.GetDescription(Item.AnswerType)

            ' Either flag puts in a fallback name built from SortValue, so NameIncludesID implies
            ' NameNonBlank.
            If NameNonBlank = True OrElse NameIncludesID = True Then
                If String.IsNullOrEmpty(questionNameDescription) = True Then
                    questionNameDescription = "Question " & CStr(Item.SortValue)
                End If
            End If

            ' Math.Abs drops the sign. For question ID -12 with no name and SortValue 3, the
            ' result is "12 - Question 3".
            If NameIncludesID = True Then
                questionNameDescription = Math.Abs(Item.InterviewQuestionID) & " - " & questionNameDescription
            End If

            ' Add to the collection...

            retval.Add(New Common.KeyValuePair(questionNameTag, questionNameDescription))
            retval.Add(New Common.KeyValuePair(questionTextTag, questionTextDescription))
            retval.Add(New Common.KeyValuePair(questionTypeTag, questionType))
            retval.Add(New Common.KeyValuePair(answerTypeTag, answerDescription))
        End If

        Return retval
    End Function

    ''' <summary>
    ''' Answer text is looked up in AnswerTexts, not QuestionTexts. A zero or unmatched
    ''' InterviewTextID gives an empty description under the InterviewTextID key.
    ''' </summary>
    Public Function GetDescriptions(ByVal Item As Common.InterviewAnswer) As Common.KeyValuePairCollection
        Dim retval As New Common.KeyValuePairCollection

        If Item IsNot Nothing Then
            Dim answerTextTag As String = Common.Utilities.GetPropertyName(Function() Item.InterviewTextID)
            Dim answerTextDescription As String = String.Empty

            If Item.InterviewTextID <> 0 Then
                Dim filters As New DRALENIA.BPDS.DataAccess.Filters

                filters.Add(New DRALENIA.BPDS.DataAccess.Filter(Common.Utilities.GetPropertyName(Function() (New Common.InterviewText).ID), DRALENIA.BPDS.DataAccess.OperatorType.Equal, Item.InterviewTextID), DRALENIA.BPDS.DataAccess.ComparerType.[And])

                Dim texts As Common.InterviewTexts = DirectCast(Me.AnswerTexts.Search(filters), Common.InterviewTexts)

                If texts.Count > 0 Then
                    answerTextDescription = texts(0).Description
                End If
            End If

            retval.Add(New Common.KeyValuePair(answerTextTag, answerTextDescription))
        End If

        Return retval
    End Function

#End Region

#Region "Get child objects"

    ''' <summary>
    ''' Linear search of Interviews. Returns the first interview with a matching ID, or Nothing when
    ''' the item is null or nothing matches.
    ''' </summary>
    Public Function GetInterview(ByVal Item As InterviewAgency) As Common.Interview
        If Item IsNot Nothing Then
            For Each currentInterview As Common.Interview In Me.Interviews
                If currentInterview.InterviewID = Item.InterviewID Then
                    Return currentInterview
                End If
            Next
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Same search as the agency overload, keyed on the question's InterviewID.
    ''' </summary>
    Public Function GetInterview(ByVal Item As Common.InterviewQuestion) As Common.Interview
        If Item IsNot Nothing Then
            For Each currentInterview As Common.Interview In Me.Interviews
                If currentInterview.InterviewID = Item.InterviewID Then
                    Return currentInterview
                End If
            Next
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' The match uses the answer's own InterviewID, so the result does not depend on the answer's
    ''' question.
    ''' </summary>
    Public Function GetInterview(ByVal Item As Common.InterviewAnswer) As Common.Interview
        If Item IsNot Nothing Then
            Dim answerQuestion As Common.InterviewQuestion = Me.GetQuestion(Item)

            For Each currentInterview As Common.Interview In Me.Interviews
                If currentInterview.InterviewID = Item.InterviewID Then
                    Return currentInterview
                End If
            Next
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the first matching agency's InterviewID, or 0 when none matches. Callers treat 0 as
    ''' agency not found.
    ''' </summary>
    Public Function GetInterviewID(ByVal InterviewAgencyID As Integer) As Integer
        Dim retval As Integer = 0

        For Each agency As InterviewAgency In Me.Agencies
            If agency.InterviewAgencyID = InterviewAgencyID Then
                retval = agency.InterviewID

                Exit For
            End If
        Next

        Return retval
    End Function

    ''' <summary>
    ''' Returns the first question whose ID equals the answer's InterviewQuestionID, or Nothing if
    ''' none matches or the item is null.
    ''' </summary>
    Public Function GetQuestion(ByVal Item As Common.InterviewAnswer) As Common.InterviewQuestion
        If Item IsNot Nothing Then
            Dim retval As Common.InterviewQuestion = Nothing

            For Each currentQuestion As Common.InterviewQuestion In Me.Questions
                If currentQuestion.InterviewQuestionID = Item.InterviewQuestionID Then
                    retval = currentQuestion

                    Exit For
                End If
            Next

            Return retval
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Always returns a new collection, empty for ID 0, holding the matching questions in their
    ''' original order. Negative IDs such as -1 are searched like any other.
    ''' </summary>
    Public Function GetQuestions(ByVal InterviewID As Integer) As Common.InterviewQuestions
        Dim retval As New Common.InterviewQuestions

        ' Interview may be -1...

        If InterviewID <> 0 Then
            For Each currentQuestion As Common.InterviewQuestion In Me.Questions
                If currentQuestion.InterviewID = InterviewID Then
                    retval.Add(currentQuestion)
                End If
            Next
        End If

        Return retval
    End Function

#End Region

End Class

#End Region
