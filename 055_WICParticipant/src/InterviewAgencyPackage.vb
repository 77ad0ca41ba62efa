' Holds one editable set of interview data for an agency: agencies, interviews, questions,
' answers, risk factors, and the question-name, question-text and answer-text tables. New agency
' and interview rows get temporary negative IDs from the package's own Counters. Question, answer,
' name and text IDs come from the GetNextDataBaseValue delegate, which must be assigned before
' those IDs are requested and must be set again after deserialization because it is not
' serialized. Each delete or swap first checks HasDuplicateAgencyData for the target agency. When
' that returns true, BranchInterviewAgency moves the agency onto a fresh interview ID carrying its
' own copies of the interview's rows, and the change is made there. The Delete methods walk their
' lists backwards so removing items does not skip any, then close the gap left in SortValue.
Imports System.ComponentModel
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Local.Cache
Imports WIC.Security
Imports WIC.Utilities


#Region "Partial Class Code"


'##ModelId=3DA71E120133
<Serializable()> _
Partial Public Class InterviewAgencyPackage


#Region "Declarations and Properties"

    '##ModelId=3DAAD53D0131
    <NonSerialized(), Bindable(False), Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public GetNextDataBaseValue As GetNextDatabaseValueDelegate

    '##ModelId=3DAAD558036F
    Private mAgencyID As String
    '##ModelId=3DAE369D0148
    <Bindable(False), Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property AgencyID() As String
        Get
            Return Me.mAgencyID
        End Get
        Set(ByVal Value As String)
            Me.mAgencyID = Value
        End Set
    End Property

    '##ModelId=3E0740F200F5
    Private mCounters As Dictionary(Of String, Integer)
    '##ModelId=3E0740F201DD
    <Bindable(False), Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Counters() As Dictionary(Of String, Integer)
        Get
            ' Created on first read with both temporary-ID counters at 0, so the first agency or
            ' interview ID handed out by GetNextValue is -1.
            If Me.mCounters Is Nothing Then
                Me.mCounters = New Dictionary(Of String, Integer)
                Me.mCounters.Add(GetType(InterviewAgency).Name, 0)
                Me.mCounters.Add(GetType(Interview).Name, 0)
            End If

            Return Me.mCounters
        End Get
        Set(ByVal Value As Dictionary(Of String, Integer))
            ' Assigning merges rather than replaces, and a Nothing or empty dictionary is ignored,
            ' so the two seeded keys are never lost.
            If Not Value Is Nothing AndAlso Value.Count > 0 Then

                If Me.mCounters Is Nothing Then
                    Me.mCounters = New Dictionary(Of String, Integer)
                    Me.mCounters.Add(GetType(InterviewAgency).Name, 0)
                    Me.mCounters.Add(GetType(Interview).Name, 0)
                End If

                For Each KeyName As String In Value.Keys
                    If Me.mCounters.ContainsKey(KeyName) Then
                        ' A known key only moves to the lower of the two values, so an ID already
                        ' handed out is not reissued. With a current value of -5, an incoming -3
                        ' leaves -5 and an incoming -8 gives -8.
                        If Value(KeyName) < Me.mCounters(KeyName) Then
                            Me.mCounters(KeyName) = Value(KeyName)
                        End If
                    Else
                        Me.mCounters.Add(KeyName, Value(KeyName))
                    End If
                Next
            End If



        End Set
    End Property

    '##ModelId=3E3927130377
    Private mInterviewType As String
    '##ModelId=3E39271305B3
    <Bindable(False), Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property InterviewType() As String
        Get
            Return Me.mInterviewType
        End Get
        Set(ByVal Value As String)
            Me.mInterviewType = Value
        End Set
    End Property

    '##ModelId=3E3927260163
    Private mSessionDate As Date
    '##ModelId=3E392726037B
    <Bindable(False), Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SessionDate() As Date
        Get
            Return Me.mSessionDate
        End Get
        Set(ByVal Value As Date)
            Me.mSessionDate = Value
        End Set
    End Property


    '##ModelId=3E7E4AFA000F
    Private mAgencies As InterviewAgencys
    '##ModelId=3E7E4AFA0129
    <Bindable(False), Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Agencies() As InterviewAgencys
        Get
            ' Like every collection getter here, this one creates an empty collection on first
            ' read, so the property never returns Nothing. The methods below test the backing
            ' fields directly so that a read alone does not create empty collections.
            If mAgencies Is Nothing Then
                mAgencies = New InterviewAgencys()
            End If
            Return Me.mAgencies
        End Get
        Set(ByVal Value As InterviewAgencys)
            Me.mAgencies = Value
        End Set
    End Property

    '##ModelId=3E7E4AFA029B
    Private mAgency As InterviewAgency
    '##ModelId=3E7E4AFA03DF
    <Bindable(False), Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Agency() As InterviewAgency
        Get
            If mAgency Is Nothing Then
                mAgency = New InterviewAgency()
            End If
            Return Me.mAgency
        End Get
        Set(ByVal Value As InterviewAgency)
            Me.mAgency = Value
        End Set
    End Property

    '##ModelId=3E7E4AFB025F
    Private mInterviews As Interviews
    '##ModelId=3E7E4AFB02DB
    <Bindable(False), Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Interviews() As Interviews
        Get
            If mInterviews Is Nothing Then
                mInterviews = New Interviews()
            End If
            Return Me.mInterviews
        End Get
        Set(ByVal Value As Interviews)
            Me.mInterviews = Value
        End Set
    End Property

    '##ModelId=3E7E4AFC0176
    Private mInterview As Interview
    '##ModelId=3E7E4AFC02EB
    <Bindable(False), Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Interview() As Interview
        Get
            If mInterview Is Nothing Then
                mInterview = New Interview()
            End If
            Return Me.mInterview
        End Get
        Set(ByVal Value As Interview)
            Me.mInterview = Value
        End Set
    End Property

    '##ModelId=3E7E4AFD01EE
    Private mQuestions As InterviewQuestions
    '##ModelId=3E7E4AFD0398
    <Bindable(False), Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Questions() As InterviewQuestions
        Get
            If mQuestions Is Nothing Then
                mQuestions = New InterviewQuestions()
            End If
            Return Me.mQuestions
        End Get
        Set(ByVal Value As InterviewQuestions)
            Me.mQuestions = Value
        End Set
    End Property

    '##ModelId=3E7E4AFE01E8
    Private mQuestion As InterviewQuestion
    '##ModelId=3E7E4AFE03AF
    <Bindable(False), Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Question() As InterviewQuestion
        Get
            If mQuestion Is Nothing Then
                mQuestion = New InterviewQuestion()
            End If
            Return Me.mQuestion
        End Get
        Set(ByVal Value As InterviewQuestion)
            Me.mQuestion = Value
        End Set
    End Property

    '##ModelId=3E7E4AFF030F
    Private mQuestionNames As InterviewNames
    '##ModelId=3E7E4AFF03D7
    <Bindable(False), Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property QuestionNames() As InterviewNames
        Get
            If mQuestionNames Is Nothing Then
                mQuestionNames = New InterviewNames()
            End If
            Return Me.mQuestionNames
        End Get
        Set(ByVal Value As InterviewNames)
            Me.mQuestionNames = Value
        End Set
    End Property

    '##ModelId=3E7E4B0000B2
    Private mQuestionTexts As InterviewTexts
    '##ModelId=3E7E4B00034B
    <Bindable(False), Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property QuestionTexts() As InterviewTexts
        Get
            If mQuestionTexts Is Nothing Then
                mQuestionTexts = New InterviewTexts()
            End If
            Return Me.mQuestionTexts
        End Get
        Set(ByVal Value As InterviewTexts)
            Me.mQuestionTexts = Value
        End Set
    End Property

    '##ModelId=3E7E4B0103A7
    Private mAnswers As InterviewAnswers
    '##ModelId=3E7E4B02003D
    <Bindable(False), Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Answers() As InterviewAnswers
        Get
            If mAnswers Is Nothing Then
                mAnswers = New InterviewAnswers()
            End If
            Return Me.mAnswers
        End Get
        Set(ByVal Value As InterviewAnswers)
            Me.mAnswers = Value
        End Set
    End Property

    '##ModelId=3E7E4B0201A8
    Private mAnswer As InterviewAnswer
    '##ModelId=3E7E4B030038
    <Bindable(False), Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Answer() As InterviewAnswer
        Get
            If mAnswer Is Nothing Then
                mAnswer = New InterviewAnswer()
            End If
            Return Me.mAnswer
        End Get
        Set(ByVal Value As InterviewAnswer)
            Me.mAnswer = Value
        End Set
    End Property

    '##ModelId=3E7E4B03028F
    Private mAnswerTexts As InterviewTexts
    '##ModelId=3E7E4B0402CD
    <Bindable(False), Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property AnswerTexts() As InterviewTexts
        Get
            If mAnswerTexts Is Nothing Then
                mAnswerTexts = New InterviewTexts()
            End If
            Return Me.mAnswerTexts
        End Get
        Set(ByVal Value As InterviewTexts)
            Me.mAnswerTexts = Value
        End Set
    End Property

    '##ModelId=3E7FAB220184
    Private mRiskFactors As InterviewAgencyRiskFactors
    '##ModelId=3E7FAB2302FB
    <Bindable(False), Browsable(False), _
DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property RiskFactors() As InterviewAgencyRiskFactors
        Get
            If Me.mRiskFactors Is Nothing Then
                Me.mRiskFactors = New InterviewAgencyRiskFactors()
            End If
            Return Me.mRiskFactors
        End Get
        Set(ByVal Value As InterviewAgencyRiskFactors)
            Me.mRiskFactors = Value
        End Set
    End Property

#End Region

#Region " Public Methods "
    '##ModelId=4001274F0157
    Public Function CanEdit(ByVal CreateDate As Date) As Boolean

        ' A CreateDate equal to the Date default (Nothing) is treated as unknown and always allows
        ' editing.
        If CreateDate <> Nothing Then
            ' Both dates are compared in UTC. A session that begins one hour after the record was
            ' created makes the record read-only, while a session at or before the creation time
            ' leaves it editable.
            If SessionDate.ToUniversalTime > CreateDate.ToUniversalTime Then
                Return False
            End If
        End If
        Return True
    End Function

    '##ModelId=3E757666028B
    Private Function AddAgency(ByVal WicStatus As String, ByVal AgeCategory As String, ByVal AmountBreastfeeding As String) As InterviewAgency

        ' An existing agency matching the three values is reused, so repeated calls with the same
        ' values do not add rows.
        Dim NewAgency As InterviewAgency = GetAgency(WicStatus, AgeCategory, AmountBreastfeeding)
        If NewAgency Is Nothing Then

            NewAgency = New InterviewAgency()
            With NewAgency
                ' Both IDs are temporary negative values from Counters, for example -1 for the
                ' first agency and -1 for the first interview.
                .InterviewAgencyID = GetNextValue(GetType(InterviewAgency).Name)
                .InterviewID = GetNextValue(GetType(Interview).Name)
                .AgencyID = Me.AgencyID
                .WICStatus = WicStatus
                .AgeCategoryID = AgeCategory
                .AmountBreastfeeding = AmountBreastfeeding
                .CreateDate = Date.Now

                .CreateUserID = Common.Utilities.GetModifyUserID
                ' Modify fields start equal to the create fields so a new row looks unmodified.
                .ModifyDate = .CreateDate
                .ModifyUserID = .CreateUserID

            End With

            ' Each new agency gets a matching Interview row that shares its InterviewID and takes
            ' the package's current InterviewType.
            Dim NewInterview As New Interview
            With NewInterview
                .InterviewID = NewAgency.InterviewID
                .InterviewType = InterviewType

                .CreateDate = NewAgency.CreateDate

                .CreateUserID = NewAgency.CreateUserID
                .ModifyDate = NewAgency.ModifyDate
                .ModifyUserID = NewAgency.ModifyUserID

            End With
            Interviews.Add(NewInterview)

            Agencies.Add(NewAgency)

        ElseIf HasDuplicateAgencyData(NewAgency.InterviewAgencyID) Then
            ' When HasDuplicateAgencyData reports true for the found agency, it is branched onto a
            ' new interview ID and looked up again so the caller gets the updated row.
            BranchInterviewAgency(NewAgency.InterviewAgencyID)
            NewAgency = GetAgency(WicStatus, AgeCategory, AmountBreastfeeding)

        End If


        Return NewAgency
    End Function

    '##ModelId=3E85C47501E0
    Private Function AddString(ByVal colBO As BusinessObjectCollection, ByVal ItemType As System.Type, ByVal Description As String) As Integer

        ' Concatenating with String.Empty turns a Nothing argument into an empty string, so
        ' TrimEnd cannot fail on it.
        Description = String.Empty & Description
        Description = Description.TrimEnd
        If Not String.IsNullOrEmpty(Description) Then
            Dim NewObj As StringTableRow = Nothing
            ' The linear search is an exact, case-sensitive match on the trimmed text. For
            ' example, "Yes  " becomes "Yes" and returns the ID of an existing "Yes" row instead
            ' of adding a new one.
            For Ctr As Integer = 0 To colBO.Count - 1
                NewObj = colBO(Ctr)
                If NewObj.Description = Description Then
                    Return NewObj.ID
                End If
            Next
            ' ItemType must be a StringTableRow type that GetNextValue accepts. Otherwise
            ' GetNextValue throws before anything is added to the collection.
            NewObj = Activator.CreateInstance(ItemType)
            NewObj.ID = GetNextValue(ItemType.Name)
            NewObj.Description = Description
            NewObj.CreateDate = Date.Now
            NewObj.CreateUserID = Common.Utilities.GetModifyUserID
            NewObj.ModifyDate = NewObj.CreateDate
            NewObj.ModifyUserID = NewObj.CreateUserID
            colBO.Add(NewObj)
            Return NewObj.ID
        Else
            ' Blank or whitespace-only text is never stored and is reported as ID 0.
            Return 0
        End If
    End Function


    '##ModelId=3E06DF2202CE
    Public Function AddAnswerText(ByVal Text As String) As Integer
        ' Answer texts and question texts use the same row type but separate collections. The same
        ' wording can therefore get different IDs in each.
        Return AddString(AnswerTexts, GetType(InterviewText), Text)
    End Function

    '##ModelId=3E8402D2006D
    Public Function AddQuestionName(ByVal Name As String) As Integer
        Return AddString(QuestionNames, GetType(InterviewName), Name)

    End Function

    '##ModelId=3E06DF220019
    Public Function AddQuestionText(ByVal Text As String) As Integer
        Return AddString(QuestionTexts, GetType(InterviewText), Text)
    End Function

    '##ModelId=3E7408E40226
    Private Sub BranchInterviewAgency(ByVal InterviewAgencyID As Integer)
        ' The current interview ID is read before the loop below repoints the agency to the new
        ' ID.
        Dim InterviewId As Integer = GetInterviewID(InterviewAgencyID)

        ' Loads a separate package holding only this agency's interview data, which is re-keyed
        ' and merged into this package.
        Dim TempPackage As InterviewAgencyPackage = Search(InterviewAgencyID, Nothing, Nothing, Nothing, Nothing, InterviewId, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, TriState.UseDefault)

        ' The new ID is a temporary negative value from Counters, such as -4 when the interview
        ' counter stood at -3.
        Dim InterviewIDNew As Integer = GetNextValue(GetType(Interview).Name)

        ' Only agencies in this package with the given InterviewAgencyID are moved. Other agencies
        ' keep the old interview ID and its existing rows.
        For Each Agency As InterviewAgency In Agencies
            If Agency.InterviewAgencyID = InterviewAgencyID Then
                Agency.InterviewID = InterviewIDNew
            End If
        Next
        ' Every loaded interview, question, answer and risk factor is re-keyed to the new ID
        ' before being added, so the branched agency gets its own copy of the interview's content.
        For Each MyInterview As Interview In TempPackage.Interviews
            MyInterview.InterviewID = InterviewIDNew
        Next
        For Each MyQuestion As InterviewQuestion In TempPackage.Questions
            MyQuestion.InterviewID = InterviewIDNew
        Next
        For Each MyAnswer As InterviewAnswer In TempPackage.Answers
            MyAnswer.InterviewID = InterviewIDNew
        Next
        For Each MyRiskFactor As InterviewAgencyRiskFactor In TempPackage.RiskFactors
            MyRiskFactor.InterviewID = InterviewIDNew
        Next

        ' The loaded rows are appended alongside the rows still held under the old interview ID.
        Interviews.AddRange(TempPackage.Interviews)
        Questions.AddRange(TempPackage.Questions)
        Answers.AddRange(TempPackage.Answers)
        Me.RiskFactors.AddRange(TempPackage.RiskFactors)


    End Sub


    '##ModelId=40012DD50186
    Public Function Copy() As InterviewAgencyPackage

        ' The new package gets deep copies of every collection through ObjectTranslator.Copy,
        ' taken from the backing fields so this package's lazy getters are not triggered. The
        ' single-item properties Agency, Interview, Question and Answer are not carried over, so
        ' the copy's getters create fresh empty ones.
        Copy = New InterviewAgencyPackage()
        With Copy
            ' The ID delegate is shared by reference, not copied, so both packages request
            ' database IDs the same way.
            .GetNextDataBaseValue = Me.GetNextDataBaseValue

            .QuestionNames = CType(WIC.Common.ObjectTranslator.Copy(Me.mQuestionNames), InterviewNames)
            .QuestionTexts = CType(WIC.Common.ObjectTranslator.Copy(Me.mQuestionTexts), InterviewTexts)
            .AnswerTexts = CType(WIC.Common.ObjectTranslator.Copy(Me.mAnswerTexts), InterviewTexts)

            .Interviews = CType(WIC.Common.ObjectTranslator.Copy(Me.mInterviews), Interviews)
            .Questions = CType(WIC.Common.ObjectTranslator.Copy(Me.mQuestions), InterviewQuestions)
            .Answers = CType(WIC.Common.ObjectTranslator.Copy(Me.mAnswers), InterviewAnswers)
            .Agencies = CType(WIC.Common.ObjectTranslator.Copy(Me.mAgencies), InterviewAgencys)

            .AgencyID = Me.AgencyID

            .InterviewType = Me.InterviewType
            .SessionDate = Me.SessionDate
            .RiskFactors = CType(WIC.Common.ObjectTranslator.Copy(Me.mRiskFactors), InterviewAgencyRiskFactors)

            ' Goes through the merging setter. The copy's counters start at 0 and take this
            ' package's lower values, so both packages continue from the same number. With
            ' Interview at -3, the next interview ID is -4 in each.
            .Counters = Me.Counters

        End With

    End Function

    '##ModelId=3E740AAE012E
    Public Function GetNextValue(ByVal Key As String) As Integer


        ' Static locals keep the type names between calls, so they are built only once for each
        ' instance.
        Static _temp_InterviewAgency As String = GetType(InterviewAgency).Name
        Static _temp_Interview As String = GetType(Interview).Name
        Static _temp_Question As String = GetType(InterviewQuestion).Name
        Static _temp_Answer As String = GetType(InterviewAnswer).Name
        Static _temp_InterviewName As String = GetType(InterviewName).Name
        Static _temp_InterviewText As String = GetType(InterviewText).Name

        ' Matching is case-insensitive, so "interview" and "Interview" select the same counter. A
        ' Nothing key fails on ToUpper.
        Select Case Key.ToUpper
            Case _temp_InterviewAgency.ToUpper
                ' Temporary IDs count downward from 0 in the package's Counters. With the counter
                ' at -2, this call stores and returns -3.
                Counters(_temp_InterviewAgency) -= 1
                Return Counters(_temp_InterviewAgency)

            Case _temp_Interview.ToUpper
                Counters(_temp_Interview) -= 1
                Return Counters(_temp_Interview)

            Case _temp_Question.ToUpper
                ' Question, answer, name and text IDs come from the delegate, keyed by type name
                ' and this machine's ID.
                Return GetNextDataBaseValue(_temp_Question, Common.Utilities.GetMachineId)

            Case _temp_Answer.ToUpper
                Return GetNextDataBaseValue(_temp_Answer, Common.Utilities.GetMachineId)

            Case _temp_InterviewName.ToUpper
                Return GetNextDataBaseValue(_temp_InterviewName, Common.Utilities.GetMachineId)

            Case _temp_InterviewText.ToUpper
                Return GetNextDataBaseValue(_temp_InterviewText, Common.Utilities.GetMachineId)

            Case Else
                ' Any other type name is rejected, so callers can only request IDs for these six
                ' row types.
                Throw New ArgumentOutOfRangeException
        End Select
    End Function

    '##ModelId=3EE48BA600F2
    Public Sub DeleteAnswers(ByVal InterviewAgencyID As Integer, ByVal InterviewQuestionID As Integer, Optional ByVal InterviewID As Integer = 0, Optional ByVal InterviewAnswerID As Integer = 0)

        ' After a branch, the interview ID is always looked up again because the caller's value
        ' may still name the shared interview. Without a branch, 0 means "look it up".
        If HasDuplicateAgencyData(InterviewAgencyID) Then
            BranchInterviewAgency(InterviewAgencyID)
            InterviewID = GetInterviewID(InterviewAgencyID)
        Else
            If InterviewID = 0 Then
                InterviewID = GetInterviewID(InterviewAgencyID)
            End If
        End If
        ' Integer.MinValue marks "no answer removed", so the SortValue compaction below runs only
        ' after a single-answer delete.
        Dim AnswerSortValue As Integer = Integer.MinValue
        If Not Me.mAnswers Is Nothing Then
            For Ctr As Integer = mAnswers.Count - 1 To 0 Step -1
                Dim MyAnswer As InterviewAnswer = mAnswers(Ctr)
                If MyAnswer.InterviewID = InterviewID Then
                    ' An answer ID of 0 removes every answer to the question. Answers elsewhere in
                    ' the interview that jumped to this question have NextInterviewQuestionID
                    ' cleared to 0. Risk factors are not removed in this mode.
                    If InterviewAnswerID = 0 Then
                        If MyAnswer.InterviewQuestionID = InterviewQuestionID Then
                            mAnswers.Remove(MyAnswer)
                        ElseIf MyAnswer.NextInterviewQuestionID = InterviewQuestionID Then
                            MyAnswer.NextInterviewQuestionID = 0
                        End If

                    ElseIf MyAnswer.InterviewQuestionID = InterviewQuestionID AndAlso _
                        MyAnswer.InterviewAnswerID = InterviewAnswerID Then
                        ' In single-answer mode, the removed answer's SortValue is recorded and
                        ' its risk factors are deleted too.
                        AnswerSortValue = MyAnswer.SortValue
                        mAnswers.Remove(MyAnswer)
                        DeleteRiskFactors(InterviewAgencyID, InterviewQuestionID, InterviewID, InterviewAnswerID)
                    End If

                End If
            Next
            ' Answers to the same question that sorted after the removed one move up by one.
            ' Deleting the answer at 2 from 1, 2, 3 leaves 1, 2.
            If AnswerSortValue > Integer.MinValue Then
                For Ctr As Integer = Me.mAnswers.Count - 1 To 0 Step -1
                    Dim MyAnswer As InterviewAnswer = Me.mAnswers(Ctr)
                    If MyAnswer.InterviewID = InterviewID AndAlso _
                        MyAnswer.InterviewQuestionID = InterviewQuestionID AndAlso _
                        MyAnswer.SortValue > AnswerSortValue Then


                        MyAnswer.SortValue -= 1
                    End If
                Next
            End If
        End If

    End Sub

    '##ModelId=3E76E270004E
    Public Function DeleteQuestion(ByVal InterviewAgencyID As Integer, ByVal InterviewQuestionID As Integer) As Boolean
        Dim IsDeleted As Boolean = False
        ' Nothing is deleted and False is returned unless the package already holds agencies and
        ' questions.
        If mAgencies IsNot Nothing AndAlso mAgencies.Count > 0 Then
            If mQuestions IsNot Nothing AndAlso mQuestions.Count > 0 Then
                If HasDuplicateAgencyData(InterviewAgencyID) Then
                    BranchInterviewAgency(InterviewAgencyID)
                End If
                Dim MyInterviewId As Integer = GetInterviewID(InterviewAgencyID)
                ' The interview ID converts to Boolean: any non-zero value, including a temporary
                ' negative one, counts as found, and 0 skips the delete.
                If MyInterviewId Then
                    ' Risk factors and answers for the question are removed before the question
                    ' itself, so no child rows are left pointing at it.
                    DeleteRiskFactors(InterviewAgencyID, InterviewQuestionID, MyInterviewId)
                    DeleteAnswers(InterviewAgencyID, InterviewQuestionID, MyInterviewId)
                    Dim QuestionSortValue As Integer = Integer.MinValue

                    If Not Me.mQuestions Is Nothing Then
                        For Ctr As Integer = mQuestions.Count - 1 To 0 Step -1
                            Dim MyQuestion As InterviewQuestion = mQuestions(Ctr)
                            If MyQuestion.InterviewID = MyInterviewId AndAlso _
                                MyQuestion.InterviewQuestionID = InterviewQuestionID Then

                                ' If more than one row matches, the SortValue kept is the one from
                                ' the row found last by this backward scan.
                                QuestionSortValue = MyQuestion.SortValue
                                mQuestions.Remove(MyQuestion)
                                IsDeleted = True
                            End If
                        Next

                        ' Every later question in the interview moves up by one. Deleting position
                        ' 3 from 1 to 5 renumbers 4 and 5 as 3 and 4.
                        If QuestionSortValue > Integer.MinValue Then
                            For Ctr As Integer = Me.mQuestions.Count - 1 To 0 Step -1
                                Dim myQuestion As InterviewQuestion = Me.mQuestions(Ctr)
                                If myQuestion.InterviewID = MyInterviewId AndAlso _
                                    myQuestion.SortValue > QuestionSortValue Then

                                    myQuestion.SortValue -= 1
                                End If
                            Next
                        End If
                    End If
                    If IsDeleted Then
                        ' RevisionInterviewID is called only when a question was actually removed.
                        RevisionInterviewID(MyInterviewId)
                    End If
                End If

            End If

        End If
        Return IsDeleted
    End Function

    '##ModelId=3E761D980261
    Private Sub DeleteRiskFactors(ByVal InterviewAgencyID As Integer, ByVal InterviewQuestionID As Integer, Optional ByVal InterviewID As Integer = 0, Optional ByVal InterviewAnswerID As Integer = 0)
        ' The prologue matches DeleteAnswers: branch if needed, then resolve the interview ID.
        If HasDuplicateAgencyData(InterviewAgencyID) Then
            BranchInterviewAgency(InterviewAgencyID)
            InterviewID = GetInterviewID(InterviewAgencyID)
        Else
            If InterviewID = 0 Then
                InterviewID = GetInterviewID(InterviewAgencyID)
            End If
        End If

        If Me.mRiskFactors IsNot Nothing Then
            For Ctr As Integer = mRiskFactors.Count - 1 To 0 Step -1

                Dim CurRiskFactor As InterviewAgencyRiskFactor = mRiskFactors(Ctr)

                ' Only risk factors for this agency, interview and question are considered, which
                ' leaves other agencies sharing the question untouched.
                If CurRiskFactor.InterviewAgencyID = InterviewAgencyID AndAlso _
                    CurRiskFactor.InterviewID = InterviewID AndAlso _
                    CurRiskFactor.InterviewQuestionID = InterviewQuestionID Then

                    ' An answer ID of 0 removes all of the question's risk factors. Otherwise only
                    ' those tied to that answer are removed.
                    If InterviewAnswerID = 0 Then
                        mRiskFactors.Remove(CurRiskFactor)
                    ElseIf CurRiskFactor.InterviewAnswerID = InterviewAnswerID Then
                        mRiskFactors.Remove(CurRiskFactor)
                    End If

                End If

            Next

        End If
    End Sub

    '##ModelId=403A14AC0309
    Public Function ExchangeQuestion(ByVal InterviewAgencyID As Integer, ByVal CopyFromQuestionID As Integer, ByVal CopyToQuestionID As Integer) As Boolean

        ' Returns True only when both questions were found in the agency's interview and their
        ' SortValues were swapped.
        Dim IsSwapped As Boolean = False
        If mAgencies IsNot Nothing AndAlso mAgencies.Count > 0 Then
            If mQuestions IsNot Nothing AndAlso mQuestions.Count > 0 Then
                If HasDuplicateAgencyData(InterviewAgencyID) Then
                    BranchInterviewAgency(InterviewAgencyID)
                End If

                Dim MyInterviewId As Integer = GetInterviewID(InterviewAgencyID)
                If MyInterviewId Then

                    Dim CopyFromQuestion As InterviewQuestion = Nothing
                    Dim CopyToQuestion As InterviewQuestion = Nothing

                    For Ctr As Integer = 0 To Me.mQuestions.Count - 1
                        With Me.mQuestions(Ctr)
                            If .InterviewID = MyInterviewId Then
                                ' ElseIf means a single row can fill only one side. If both IDs
                                ' are the same, CopyToQuestion stays Nothing and no swap happens.
                                If .InterviewQuestionID = CopyFromQuestionID Then
                                    CopyFromQuestion = Me.mQuestions(Ctr)

                                ElseIf .InterviewQuestionID = CopyToQuestionID Then
                                    CopyToQuestion = Me.mQuestions(Ctr)
                                End If
                                ' The scan stops as soon as both questions are found, so each
                                ' question's SortValue is swapped only once.
                                If CopyFromQuestion IsNot Nothing AndAlso CopyToQuestion IsNot Nothing Then

                                    ' The swap uses a temporary value. Questions at 2 and 5 end at
                                    ' 5 and 2, and both get the same modify time and user.
                                    Dim TempQuestionSortValue As Integer = CopyToQuestion.SortValue
                                    CopyToQuestion.SortValue = CopyFromQuestion.SortValue
                                    CopyToQuestion.ModifyDate = Date.Now
                                    CopyToQuestion.ModifyUserID = Common.Utilities.GetModifyUserID

                                    CopyFromQuestion.SortValue = TempQuestionSortValue
                                    CopyFromQuestion.ModifyDate = CopyToQuestion.ModifyDate
                                    CopyFromQuestion.ModifyUserID = CopyToQuestion.ModifyUserID
                                    IsSwapped = True

                                    Exit For
                                End If
                            End If
                        End With

                    Next
                End If

            End If
        End If
        Return IsSwapped
    End Function

#End Region

End Class

#End Region
