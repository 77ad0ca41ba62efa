' Edits one answer of an interview question: its text, whether it requires a comment, its risk
' factors, its next action and an optional jump target question with that target's active and
' inactive dates. OnLoad fills the combos from the package through LoadData, and
' OnNextQuestionChanged keeps TargetQuestion, the date pickers and the enabled state in step
' whenever the action or target selection moves. The date pickers show only the selected target's
' dates; when the selection leaves a target, its dates are written back into the TargetQuestions
' entry, so several targets can hold pending edits. HasChanges and SaveChanges compare or write
' the same values, including every target's dates. Show* properties toggle rows in three nested
' layout panels, and the RowVisibleChanged handlers keep outer and inner rows consistent.
Imports System.Collections.Generic
Imports System.ComponentModel

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Rule

Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Participant.ReferenceDictionary


Partial Public Class ctlAnswerOptions
    Inherits BaseUserControl
    Implements IInterviewAgencyPackage

#Region " Constructor "

    ''' <summary>
    ''' Clears both date pickers and hides every row. The row handlers are attached only after
    ''' HideControls, so hiding the rows at construction does not set off the outer and inner
    ''' visibility cascade.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        uccEffectiveDate.Value = Nothing
        uccEndDate.Value = Nothing

        ' Add any initialization after the InitializeComponent() call.

        HideControls()

        AddHandler tlpJumpTarget.RowVisibleChanged, AddressOf tlpJumpTarget_RowVisibleChanged
        AddHandler tlpMainOptions.RowVisibleChanged, AddressOf tlpMainOptions_RowVisibleChanged
        AddHandler tlpLayout.RowVisibleChanged, AddressOf tlpLayout_RowVisibleChanged
    End Sub

#End Region

#Region " Enums "

    ''' <summary>
    ''' Row positions in tlpLayout: the row holding tlpMainOptions and the row holding
    ''' tlpJumpTarget.
    ''' </summary>
    Private Enum RowIndexEnum
        Main = 0
        JumpTarget
    End Enum

    ''' <summary>
    ''' Row positions inside tlpMainOptions, used by the ShowAnswer, ShowRequireComment,
    ''' ShowRiskFactors and ShowNextAction properties.
    ''' </summary>
    Private Enum MainRowIndexEnum
        Answer = 0
        RequireComment
        RiskFactors
        NextAction
    End Enum

    ''' <summary>
    ''' Row positions inside tlpJumpTarget, used by the ShowNextQuestion, ShowActiveDate and
    ''' ShowInactiveDate properties.
    ''' </summary>
    Private Enum JumpTargetRowIndexEnum
        NextQuestion = 0
        ActiveDate
        InactiveDate
    End Enum

    Private Enum ActionEnum
        JumpNext = 0
        JumpPrevious
        Jump
    End Enum

#End Region

#Region " Fields "

    Private mAnswerType As String
    Private mPackage As InterviewAgencyPackage

    ''' <summary>
    ''' Risk factor IDs joined with commas, matching the format that RiskFactorReference reads and
    ''' writes for cboRiskFactor.
    ''' </summary>
    Private mRiskFactorID As String

    ''' <summary>
    ''' Candidate jump targets; entry i matches item i of cboNextQuestion because the combo is bound
    ''' from a list built in this order. HasChanges, SaveChanges and OnNextQuestionChanged all rely
    ''' on that alignment.
    ''' </summary>
    Private mTargetQuestions As InterviewQuestions
    ''' <summary>
    ''' The target question whose dates are shown in the pickers at the moment, or Nothing when no
    ''' target is selected.
    ''' </summary>
    Private mTargetQuestion As InterviewQuestion

    ''' <summary>
    ''' These last accepted selections let OnNextQuestionChanged roll the combos back when the dates
    ''' of the previous target fail validation.
    ''' </summary>
    Private mCurrentQuestionIndex As Integer
    Private mCurrentActionIndex As Integer

#End Region

#Region " Properties "

    <Bindable(False), Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property AnswerType() As String
        Get
            ' Prepending String.Empty returns "" instead of Nothing, so callers can compare with
            ' "MR" without a null check.
            Return String.Empty & mAnswerType
        End Get
        Set(ByVal value As String)
            mAnswerType = value
        End Set
    End Property

    Public Property Package() As InterviewAgencyPackage Implements IInterviewAgencyPackage.Package
        Get
            ' Created on first read so that property reads such as Package.Answer do not need a
            ' null check before a package is assigned.
            If mPackage Is Nothing Then
                mPackage = New InterviewAgencyPackage()
            End If
            Return mPackage
        End Get
        Set(ByVal value As InterviewAgencyPackage)
            mPackage = value
        End Set
    End Property

    <Bindable(False), Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property RiskFactorID() As String
        Get
            Return mRiskFactorID
        End Get
        Set(ByVal value As String)
            mRiskFactorID = value
        End Set
    End Property

    <Bindable(False), Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Private Property CurrentActionIndex() As Integer
        Get
            Return mCurrentActionIndex
        End Get
        Set(ByVal value As Integer)
            mCurrentActionIndex = value
        End Set
    End Property

    <Bindable(False), Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Private Property CurrentQuestionIndex() As Integer
        Get
            Return mCurrentQuestionIndex
        End Get
        Set(ByVal value As Integer)
            mCurrentQuestionIndex = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Overridable Property RequireAnswer() As Boolean
        Get
            ' Required flags are kept by the base control per child control; OnVerifyControls and
            ' OnVerifyDates read them to add broken rules.
            Return IsRequired(txtAnswer)
        End Get
        Set(ByVal value As Boolean)
            IsRequired(txtAnswer) = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Overridable Property RequireNextAction() As Boolean
        Get
            Return IsRequired(cboNextAction)
        End Get
        Set(ByVal value As Boolean)
            IsRequired(cboNextAction) = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Overridable Property RequireRiskFactor() As Boolean
        Get
            Return IsRequired(cboRiskFactor)
        End Get
        Set(ByVal value As Boolean)
            IsRequired(cboRiskFactor) = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Overridable Property RequireNextQuestion() As Boolean
        Get
            Return IsRequired(cboNextQuestion)
        End Get
        Set(ByVal value As Boolean)
            IsRequired(cboNextQuestion) = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Overridable Property RequireActiveDate() As Boolean
        Get
            Return IsRequired(uccEffectiveDate)
        End Get
        Set(ByVal value As Boolean)
            IsRequired(uccEffectiveDate) = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Overridable Property RequireInactiveDate() As Boolean
        Get
            Return IsRequired(uccEndDate)
        End Get
        Set(ByVal value As Boolean)
            IsRequired(uccEndDate) = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Overridable Property ShowMainOptions() As Boolean
        Get
            ' The outer row visibility is read back from the layout panel, so this value reflects
            ' any cascade the row handlers have applied.
            Return tlpLayout.RowVisible(RowIndexEnum.Main)
        End Get
        Set(ByVal value As Boolean)
            tlpLayout.RowVisible(RowIndexEnum.Main) = value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Overridable Property ShowAnswer() As Boolean
        Get
            Return tlpMainOptions.RowVisible(MainRowIndexEnum.Answer)
        End Get
        Set(ByVal value As Boolean)
            tlpMainOptions.RowVisible(MainRowIndexEnum.Answer) = value
        End Set
    End Property

    <DefaultValue(False)> _
        Public Overridable Property ShowJumpTarget() As Boolean
        Get
            Return tlpLayout.RowVisible(RowIndexEnum.JumpTarget)
        End Get
        Set(ByVal value As Boolean)
            tlpLayout.RowVisible(RowIndexEnum.JumpTarget) = value
        End Set
    End Property

    <DefaultValue(False)> _
        Public Overridable Property ShowRequireComment() As Boolean
        Get
            Return tlpMainOptions.RowVisible(MainRowIndexEnum.RequireComment)
        End Get
        Set(ByVal value As Boolean)
            tlpMainOptions.RowVisible(MainRowIndexEnum.RequireComment) = value
        End Set
    End Property

    <DefaultValue(False)> _
        Public Overridable Property ShowRiskFactors() As Boolean
        Get
            Return tlpMainOptions.RowVisible(MainRowIndexEnum.RiskFactors)
        End Get
        Set(ByVal value As Boolean)
            tlpMainOptions.RowVisible(MainRowIndexEnum.RiskFactors) = value
        End Set
    End Property

    <DefaultValue(False)> _
        Public Overridable Property ShowNextAction() As Boolean
        Get
            Return tlpMainOptions.RowVisible(MainRowIndexEnum.NextAction)
        End Get
        Set(ByVal value As Boolean)
            tlpMainOptions.RowVisible(MainRowIndexEnum.NextAction) = value
        End Set
    End Property

    <DefaultValue(False)> _
        Public Overridable Property ShowNextQuestion() As Boolean
        Get
            Return tlpJumpTarget.RowVisible(JumpTargetRowIndexEnum.NextQuestion)
        End Get
        Set(ByVal value As Boolean)
            tlpJumpTarget.RowVisible(JumpTargetRowIndexEnum.NextQuestion) = value
        End Set
    End Property

    <DefaultValue(False)> _
        Public Overridable Property ShowActiveDate() As Boolean
        Get
            Return tlpJumpTarget.RowVisible(JumpTargetRowIndexEnum.ActiveDate)
        End Get
        Set(ByVal value As Boolean)
            tlpJumpTarget.RowVisible(JumpTargetRowIndexEnum.ActiveDate) = value
        End Set
    End Property

    <DefaultValue(False)> _
        Public Overridable Property ShowInactiveDate() As Boolean
        Get
            Return tlpJumpTarget.RowVisible(JumpTargetRowIndexEnum.InactiveDate)
        End Get
        Set(ByVal value As Boolean)
            tlpJumpTarget.RowVisible(JumpTargetRowIndexEnum.InactiveDate) = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(False), Browsable(False)> _
    Public Property TargetQuestion() As InterviewQuestion
        Get
            Return mTargetQuestion
        End Get
        Set(ByVal value As InterviewQuestion)
            mTargetQuestion = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(False), Browsable(False)> _
    Public Property TargetQuestions() As InterviewQuestions
        Get
            ' Created on demand so that Count and indexing work, and yield no targets, before
            ' LoadNextQuestionData has run.
            If mTargetQuestions Is Nothing Then
                mTargetQuestions = New InterviewQuestions()
            End If
            Return mTargetQuestions
        End Get
        Set(ByVal value As InterviewQuestions)
            mTargetQuestions = value
        End Set
    End Property

#End Region

#Region " Methods - Public "

    ''' <summary>
    ''' Checks each edited value against the package in turn and returns True at the first
    ''' difference. It falls through to the base check only when the comment flag, risk factors,
    ''' answer text, next target, next action and all target dates match.
    ''' </summary>
    Public Overrides Function HasChanges() As Boolean

        If Package.Answer.RequireComment <> chkRequireComment.Checked Then
            Return True
        End If

        ' Prefixing String.Empty turns an unset RiskFactorID into "", so no stored IDs and an
        ' empty selection compare as equal.
        Dim currentRiskFactorIDs As String = String.Empty & RiskFactorID
        Dim proposedRiskFactorIDs As String = String.Empty & WIC.Participant.ReferenceDictionary.RiskFactorReference.GetRiskFactorIDs(cboRiskFactor, ","c)
        If currentRiskFactorIDs <> proposedRiskFactorIDs Then
            Return True
        End If

        ' Compares the text ID that the package returns for the trimmed answer text with the
        ' stored ID, so whitespace added only at the ends does not count as a change.
        Dim proposedInterviewTextID As Integer = Package.AddAnswerText(txtAnswer.Text.Trim())
        If proposedInterviewTextID <> Package.Answer.InterviewTextID Then
            Return True
        End If

        Dim proposedNextInterviewQuestionID As Integer = 0
        ' A SelectedIndex of -1 means no target, which is stored as 0; otherwise the combo index
        ' picks the aligned TargetQuestions entry.
        If cboNextQuestion.SelectedIndex >= 0 Then
            proposedNextInterviewQuestionID = TargetQuestions(cboNextQuestion.SelectedIndex).InterviewQuestionID
        End If
        Dim currentNextInterviewQuestionID As Integer = Package.Answer.NextInterviewQuestionID
        If currentNextInterviewQuestionID <> proposedNextInterviewQuestionID Then
            Return True
        End If

        If Package.Answer.NextAction <> cboNextAction.SelectedValue Then
            Return True
        End If

        ' Only the selected target's dates live in the pickers; every other target carries the
        ' dates last written back by OnNextQuestionChanged. An empty picker maps to
        ' DateTime.MinValue, as SaveChanges does.
        For i As Integer = 0 To TargetQuestions.Count - 1

            Dim question As InterviewQuestion = TargetQuestions(i)

            Dim proposedEffectiveDate As DateTime = DateTime.MinValue
            Dim proposedEndDate As DateTime = DateTime.MinValue

            If question Is TargetQuestion Then
                proposedEffectiveDate = If(uccEffectiveDate.HasNoValue(), DateTime.MinValue, CType(uccEffectiveDate.Value, DateTime))
                proposedEndDate = If(uccEndDate.HasNoValue(), DateTime.MinValue, CType(uccEndDate.Value, DateTime))
            ElseIf question IsNot Nothing Then
                proposedEffectiveDate = question.EffectiveDate
                proposedEndDate = question.EndDate
            End If

            If question IsNot Nothing Then

                ' The package's stored copy of the question is the baseline; if the question
                ' cannot be found there, it counts as a change.
                Dim originalQuestion As InterviewQuestion = Package.GetQuestion(Package.Agency.InterviewAgencyID, CInt(question.InterviewQuestionID))

                If originalQuestion Is Nothing OrElse originalQuestion.EffectiveDate <> proposedEffectiveDate OrElse originalQuestion.EndDate <> proposedEndDate Then
                    Return True
                End If

            End If

        Next

        Return MyBase.HasChanges()

    End Function

    ''' <summary>
    ''' Writes the same values that HasChanges compares, in the same form. The text becomes an ID
    ''' through AddAnswerText, the risk factors are kept as a comma-joined string in RiskFactorID,
    ''' and no selected target is stored as 0.
    ''' </summary>
    Public Sub SaveChanges()

        Package.Answer.InterviewTextID = Package.AddAnswerText(txtAnswer.Text.Trim())

        Package.Answer.NextAction = cboNextAction.SelectedValue

        Package.Answer.RequireComment = chkRequireComment.Checked

        RiskFactorID = WIC.Participant.ReferenceDictionary.RiskFactorReference.GetRiskFactorIDs(cboRiskFactor, ","c)

        If cboNextQuestion.SelectedIndex >= 0 Then
            Package.Answer.NextInterviewQuestionID = TargetQuestions(cboNextQuestion.SelectedIndex).InterviewQuestionID
        Else
            Package.Answer.NextInterviewQuestionID = 0
        End If

        ' Save all question dates.
        For i As Integer = 0 To TargetQuestions.Count - 1

            Dim question As InterviewQuestion = TargetQuestions(i)

            Dim proposedEffectiveDate As DateTime = DateTime.MinValue
            Dim proposedEndDate As DateTime = DateTime.MinValue

            If question Is TargetQuestion Then
                ' The selected target takes its dates straight from the pickers, because edits
                ' made since the last selection change have not yet been written back into the
                ' TargetQuestions entry.
                proposedEffectiveDate = If(uccEffectiveDate.HasNoValue(), DateTime.MinValue, CType(uccEffectiveDate.Value, DateTime))
                proposedEndDate = If(uccEndDate.HasNoValue(), DateTime.MinValue, CType(uccEndDate.Value, DateTime))
            ElseIf question IsNot Nothing Then
                proposedEffectiveDate = question.EffectiveDate
                proposedEndDate = question.EndDate
            End If

            ' Dates for every candidate are sent to the package, not only those that changed.
            Package.UpdateQuestionDates(Package.Agency.InterviewAgencyID, question.InterviewQuestionID, proposedEffectiveDate, proposedEndDate)

        Next

    End Sub

#End Region

#Region " Methods - Private "

    ''' <summary>
    ''' Loads in this order: answer text, risk factors, then the next-action and next-question
    ''' combos. LoadNextQuestionData ends by syncing TargetQuestion and the date pickers.
    ''' </summary>
    Private Sub LoadData()
        LoadAnswerData()
        LoadRiskFactors()
        LoadNextQuestionData()
    End Sub

    ''' <summary>
    ''' Shows the answer being edited: its text (from the package's answer texts) and whether it
    ''' requires a comment.
    ''' </summary>
    Private Sub LoadAnswerData()
        Dim descriptions As KeyValuePairCollection = Package.GetDescriptions(Package.Answer)
        txtAnswer.Text = String.Empty
        ' Each description overwrites the text box, so the last pair's value wins; with no
        ' descriptions the box stays empty.
        For Each pair As WIC.Common.KeyValuePair In descriptions
            txtAnswer.Text = DisplayString(CStr(pair.Value))
        Next
        chkRequireComment.Checked = Package.Answer.RequireComment
    End Sub

    ''' <summary>
    ''' The list is filled only on the first load, filtered by the agency's status, age category and
    ''' breastfeeding amount and by the current question's date range. Later loads only reset the
    ''' selection and reapply RiskFactorID.
    ''' </summary>
    Private Sub LoadRiskFactors()

        If cboRiskFactor.Items.Count = 0 Then
            WIC.Participant.ReferenceDictionary.RiskFactorReference.Load(cboRiskFactor, Package.Agency.WICStatus, Package.Agency.AgeCategoryID, Package.Agency.AmountBreastfeeding, Nothing, Package.Question.EffectiveDate, Package.Question.EndDate)
        End If
        ResetComboBox(cboRiskFactor)
        WIC.Participant.ReferenceDictionary.RiskFactorReference.SetRiskFactorIDs(cboRiskFactor, RiskFactorID, ","c)
    End Sub

    ''' <summary>
    ''' Fills cboNextAction once. Searching mode and edit mode pass different flag pairs to
    ''' Dictionary.GetList. Items are ordered by SortValue, show Description and carry ExternalID as
    ''' their value, which is what Package.Answer.NextAction holds.
    ''' </summary>
    Private Sub LoadAnswerNextActions()

        If cboNextAction.Items.Count = 0 Then
            Dim listNextActions As New DictionaryListItems()

            If Mode = FormModeTypeEnum.Searching Then
                listNextActions = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.GetNextAction, False, True)
            Else
                listNextActions = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.GetNextAction, True, False)
            End If

            listNextActions.Sort("SortValue", SortDirection.Ascending)

            BindListControl(cboNextAction, listNextActions, "Description", "ExternalID")
        End If

    End Sub

    ''' <summary>
    ''' Builds the jump target list from all questions of the current interview, minus the question
    ''' being answered. It then binds cboNextQuestion, selects the stored next action and target,
    ''' and syncs the date pickers.
    ''' </summary>
    Private Sub LoadNextQuestionData()

        LoadAnswerNextActions()

        If cboNextQuestion.Items.Count = 0 Then

            Dim currentInterviewID As Integer = Package.GetInterviewID(Package.Agency.InterviewAgencyID)

            mTargetQuestions = CType(ObjectTranslator.Copy(Package.GetQuestions(currentInterviewID)), InterviewQuestions)

            ' NOTE: Right now, our structure allows going to any next question, resulting in unlimited backward flows.
            If Not mTargetQuestions Is Nothing AndAlso mTargetQuestions.Count > 0 Then

                ' Sorting by SortValue and then renumbering from 1 gives consecutive sort values;
                ' for example, values 10, 20 and 35 become 1, 2 and 3.
                mTargetQuestions.Sort(GetPropertyName(Function() mTargetQuestions(0).SortValue), SortDirection.Ascending)

                ' Need to reset the sort value to the index number for sorting purposes.
                For i As Integer = 0 To mTargetQuestions.Count - 1
                    CType(mTargetQuestions, ArrayList)(i).SortValue = i + 1
                Next

                ' Find the index of the current question and remove it from the collection.
                For i As Integer = mTargetQuestions.Count - 1 To 0 Step -1
                    ' Removing the current question keeps an answer from jumping back to its own
                    ' question. The index recorded here is later replaced by the combo's selected
                    ' index.
                    Dim question As InterviewQuestion = mTargetQuestions(i)
                    If question.InterviewQuestionID = Package.Question.InterviewQuestionID Then
                        CurrentQuestionIndex = i
                        mTargetQuestions.Remove(question)
                        Exit For
                    End If
                Next

                Dim data As New KeyValuePairCollection()
                Dim targetQuestionPair As New KeyValuePair()

                For i As Integer = 0 To mTargetQuestions.Count - 1

                    Dim candidate As InterviewQuestion = mTargetQuestions(i)

                    Dim targetQuestionName As String = String.Empty

                    ' The candidate's display name is the description keyed by the InterviewNameID
                    ' property name; if there is none, the candidate is listed with an empty name.
                    Dim descriptions As KeyValuePairCollection = Package.GetDescriptions(candidate, False, True)

                    For j As Integer = 0 To descriptions.Count - 1
                        Dim description As KeyValuePair = descriptions(j)
                        If description.Key = GetPropertyName(Function() candidate.InterviewNameID) Then
                            targetQuestionName = description.Value
                            Exit For
                        End If
                    Next

                    targetQuestionPair = New KeyValuePair()
                    targetQuestionPair.Key = candidate.InterviewQuestionID
                    targetQuestionPair.Value = targetQuestionName

                    data.Add(targetQuestionPair)

                Next

                Try

                    ' The handlers are detached so that binding and the initial selections do not
                    ' run OnNextQuestionChanged with a sender. The explicit call below then passes
                    ' Nothing, and since that call does not reattach handlers, the Finally block
                    ' here does it.
                    RemoveHandler cboNextAction.SelectedIndexChanged, AddressOf cboNextAction_SelectedIndexChanged
                    RemoveHandler cboNextQuestion.SelectedIndexChanged, AddressOf cboNextQuestion_SelectedIndexChanged

                    BindComboBox(cboNextQuestion, data, GetPropertyName(Function() targetQuestionPair.Value), GetPropertyName(Function() targetQuestionPair.Key))

                    SetComboBoxValue(cboNextAction, Package.Answer.NextAction)
                    CurrentActionIndex = cboNextAction.SelectedIndex

                    ' A stored NextInterviewQuestionID of 0 means no jump target, so the combo
                    ' keeps whatever selection BindComboBox left.
                    If Package.Answer.NextInterviewQuestionID <> 0 Then
                        SetComboBoxValue(cboNextQuestion, CStr(Package.Answer.NextInterviewQuestionID))
                    End If
                    CurrentQuestionIndex = cboNextQuestion.SelectedIndex

                    ' With TargetQuestion still Nothing, this call skips date validation and only
                    ' loads the selected target's dates and sets which controls are enabled.
                    OnNextQuestionChanged(Nothing)

                Finally
                    AddHandler cboNextAction.SelectedIndexChanged, AddressOf cboNextAction_SelectedIndexChanged
                    AddHandler cboNextQuestion.SelectedIndexChanged, AddressOf cboNextQuestion_SelectedIndexChanged
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Turns off every row in all three panels; a host then switches on only the rows its answer
    ''' type needs.
    ''' </summary>
    Protected Overridable Sub HideControls()
        ShowActiveDate = False
        ShowAnswer = False
        ShowInactiveDate = False
        ShowJumpTarget = False
        ShowMainOptions = False
        ShowNextAction = False
        ShowNextQuestion = False
        ShowRequireComment = False
        ShowRiskFactors = False
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Try
            MyBase.OnLoad(e)

            ' Data is loaded only at run time, so the designer never touches the package.
            If Not WIC.Common.Utilities.DesignMode(Me) Then
                LoadData()

                ' Mode > Searching relies on the enum ordering of FormModeTypeEnum. The answer
                ' text is editable only for "MC" questions whose answer CreateDate passes
                ' Package.CanEdit.
                txtAnswer.Enabled = (Mode > FormModeTypeEnum.Searching AndAlso Package.Question.QuestionType = "MC" AndAlso Package.CanEdit(Package.Answer.CreateDate))
                chkRequireComment.Enabled = (Mode > FormModeTypeEnum.Searching AndAlso Package.Question.QuestionType <> "SA")
                cboNextAction.Enabled = (Mode > FormModeTypeEnum.Searching AndAlso AnswerType <> "MR")
                ' Index 2 is the third entry of the sorted next-action list; only that action
                ' enables choosing a target question, as in OnNextQuestionChanged.
                cboNextQuestion.Enabled = (cboNextAction.Enabled AndAlso TargetQuestions.Count > 0 AndAlso cboNextAction.SelectedIndex = 2)
                cboRiskFactor.Enabled = (Mode > FormModeTypeEnum.Searching AndAlso Package.Question.QuestionType <> "SA")
                ' The date pickers are editable only while a target question is selected, since
                ' they show that target's dates.
                uccEffectiveDate.Enabled = (Mode > FormModeTypeEnum.Searching AndAlso cboNextQuestion.SelectedIndex >= 0)
                uccEndDate.Enabled = (Mode > FormModeTypeEnum.Searching AndAlso cboNextQuestion.SelectedIndex >= 0)

            End If
        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Adds an error rule for each required field left empty, tagged with the control's Tag. It
    ''' then runs the date checks with the target bounding check enabled.
    ''' </summary>
    Public Overrides Sub OnVerifyControls(ByVal BrokenRules As Rules)
        If IsRequired(txtAnswer) AndAlso txtAnswer.HasNoValue Then
            Dim message As String = ResourceManager.GetString(10604D, lblAnswer.Text)
            BrokenRules.Add(LevelTypeEnum.Error, message, String.Empty, txtAnswer.Tag)
        End If

        If IsRequired(cboRiskFactor) AndAlso cboRiskFactor.HasNoValue Then
            Dim message As String = ResourceManager.GetString(10603D, lblRiskFactor.Text)
            BrokenRules.Add(LevelTypeEnum.Error, message, String.Empty, cboRiskFactor.Tag)
        End If

        If IsRequired(cboNextAction) AndAlso cboNextAction.HasNoValue Then
            Dim message As String = ResourceManager.GetString(10603D, lblNextAction.Text)
            BrokenRules.Add(LevelTypeEnum.Error, message, String.Empty, cboNextAction.Tag)
        End If

        If IsRequired(cboNextQuestion) AndAlso cboNextQuestion.HasNoValue Then
            Dim message As String = ResourceManager.GetString(10603D, lblNextQuestion.Text)
            BrokenRules.Add(LevelTypeEnum.Error, message, String.Empty, cboNextQuestion.Tag)
        End If

        OnVerifyDates(BrokenRules, True)

    End Sub

    ''' <summary>
    ''' Reports required dates that are empty, and flags an effective date that is not strictly
    ''' before the end date on both pickers; equal dates fail. VerifyDates calls this without the
    ''' bounding check, so switching targets never shows the message box.
    ''' </summary>
    Protected Overridable Sub OnVerifyDates(ByVal BrokenRules As Rules, Optional ByVal IncludeNonBoundingCheck As Boolean = False)

        If IsRequired(uccEffectiveDate) AndAlso uccEffectiveDate.HasNoValue Then
            Dim message As String = ResourceManager.GetString(10604D, lblEffectiveDate.Text)
            BrokenRules.Add(LevelTypeEnum.Error, message, String.Empty, uccEffectiveDate.Tag)
        End If

        If IsRequired(uccEndDate) AndAlso uccEndDate.HasNoValue Then
            Dim message As String = ResourceManager.GetString(10604D, lblEndDate.Text)
            BrokenRules.Add(LevelTypeEnum.Error, message, String.Empty, uccEndDate.Tag)
        End If

        If Not uccEffectiveDate.HasNoValue AndAlso Not uccEndDate.HasNoValue AndAlso uccEffectiveDate.Value >= uccEndDate.Value Then
            Dim message1 As String = ResourceManager.GetString(10611D, lblEffectiveDate.Text, lblEndDate.Text)
            BrokenRules.Add(LevelTypeEnum.Error, message1, String.Empty, uccEffectiveDate.Tag)

            Dim message2 As String = ResourceManager.GetString(10614D, lblEndDate.Text, lblEffectiveDate.Text)
            BrokenRules.Add(LevelTypeEnum.Error, message2, String.Empty, uccEndDate.Tag)
        End If

        ' The bounding check runs only when no rule is broken yet, counting rules added by
        ' OnVerifyControls, which shares the collection, and only when a target is selected.
        If IncludeNonBoundingCheck AndAlso BrokenRules.Count = 0 Then

            If cboNextQuestion.SelectedIndex >= 0 Then

                ' An empty effective date becomes DateTime.MinValue and an empty end date becomes
                ' DateTime.MaxValue, so an open end counts as never inactive in the comparison
                ' with the current question's range.
                Dim effectiveDate As DateTime = If(uccEffectiveDate.HasNoValue(), DateTime.MinValue, CType(uccEffectiveDate.Value, DateTime))
                Dim endDate As DateTime = If(uccEndDate.HasNoValue(), DateTime.MaxValue, CType(uccEndDate.Value, DateTime))

                If Package.TargetOutOfBounds(Package.Question.EffectiveDate, Package.Question.EndDate, effectiveDate, endDate) Then

                    Dim message As String = "The target question is inactive or is scheduled to become inactive before the current question."

                    ' Need to not error!!!
                    ' Just need to display a warning.  If your target question is inactive or is scheduled to become inactive before the current question, we cannot jump to it.
                    MsgBox(message, MsgBoxStyle.Information, ParentForm.Text)

                End If

            End If

        End If


    End Sub

    ''' <summary>
    ''' Clears earlier error highlights and runs the date checks alone. It throws
    ''' BusinessObjectException when any fail; OnNextQuestionChanged catches this to undo a
    ''' selection change.
    ''' </summary>
    Private Sub VerifyDates()
        ClearHalo()

        Dim rules As New Rules()

        OnVerifyDates(rules)

        If rules.Count > 0 Then
            Throw New BusinessObjectException(rules)
        End If

    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' When the visibility of an inner jump-target row changes, the outer row is reset from the
    ''' combined visibility that tlpJumpTarget reports for JumpTargetRowIndexEnum. The handler
    ''' detaches itself while doing so to avoid re-entry.
    ''' </summary>
    Private Sub tlpJumpTarget_RowVisibleChanged(ByVal sender As Object, ByVal rowIndex As Integer)
        Try
            RemoveHandler tlpJumpTarget.RowVisibleChanged, AddressOf tlpJumpTarget_RowVisibleChanged

            ShowJumpTarget = tlpJumpTarget.RowVisible(GetType(JumpTargetRowIndexEnum))

        Catch ex As Exception
            HandleException(ex)
        Finally
            AddHandler tlpJumpTarget.RowVisibleChanged, AddressOf tlpJumpTarget_RowVisibleChanged
        End Try
    End Sub
    ''' <summary>
    ''' Hiding an outer row also hides every row of its nested panel, so a later ShowMainOptions or
    ''' ShowJumpTarget set to True shows an empty row until its inner rows are turned on again.
    ''' </summary>
    Private Sub tlpLayout_RowVisibleChanged(ByVal sender As Object, ByVal rowIndex As Integer)
        Try
            RemoveHandler tlpLayout.RowVisibleChanged, AddressOf tlpLayout_RowVisibleChanged

            Select Case rowIndex
                Case RowIndexEnum.Main
                    If Not ShowMainOptions Then
                        tlpMainOptions.RowVisible(GetType(MainRowIndexEnum)) = False
                    End If

                Case RowIndexEnum.JumpTarget
                    If Not ShowJumpTarget Then
                        tlpJumpTarget.RowVisible(GetType(JumpTargetRowIndexEnum)) = False
                    End If

            End Select

        Catch ex As Exception
            HandleException(ex)
        Finally
            AddHandler tlpLayout.RowVisibleChanged, AddressOf tlpLayout_RowVisibleChanged
        End Try
    End Sub
    ''' <summary>
    ''' When the visibility of an inner main-option row changes, the outer Main row is reset from
    ''' tlpMainOptions. That can start the tlpLayout cascade, which this self-detach keeps from
    ''' calling back here.
    ''' </summary>
    Private Sub tlpMainOptions_RowVisibleChanged(ByVal sender As Object, ByVal rowIndex As Integer)
        Try
            RemoveHandler tlpMainOptions.RowVisibleChanged, AddressOf tlpMainOptions_RowVisibleChanged

            ShowMainOptions = tlpMainOptions.RowVisible(GetType(MainRowIndexEnum))

        Catch ex As Exception
            HandleException(ex)
        Finally
            AddHandler tlpMainOptions.RowVisibleChanged, AddressOf tlpMainOptions_RowVisibleChanged
        End Try
    End Sub

    Private Sub cboNextAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNextAction.SelectedIndexChanged
        OnNextQuestionChanged(sender)
    End Sub

    ''' <summary>
    ''' Handles changes to both combos. Before leaving the previous target, it validates the picker
    ''' dates and writes them back into that target. It then selects the new target and loads its
    ''' dates into the pickers, or clears them, enables the target controls only for the third
    ''' action, and records the indices for rollback.
    ''' </summary>
    Private Sub OnNextQuestionChanged(ByVal sender As Object)

        Try

            Try

                ' Returns at once while the combo's SelectedValue is still a whole KeyValuePair
                ' rather than its key.
                If TypeOf cboNextQuestion.SelectedValue Is KeyValuePair Then Return

                ' Both handlers are detached so that the selection changes made below do not call
                ' this method again.
                RemoveHandler cboNextQuestion.SelectedIndexChanged, AddressOf cboNextQuestion_SelectedIndexChanged
                RemoveHandler cboNextAction.SelectedIndexChanged, AddressOf cboNextAction_SelectedIndexChanged

                If TargetQuestion IsNot Nothing Then

                    ' When the dates fail, this throws before TargetQuestion is cleared, so the
                    ' catch block below can still find and reselect the previous target.
                    VerifyDates()

                    TargetQuestion.EffectiveDate = If(uccEffectiveDate.HasNoValue(), DateTime.MinValue, CType(uccEffectiveDate.Value, DateTime))
                    TargetQuestion.EndDate = If(uccEndDate.HasNoValue(), DateTime.MinValue, CType(uccEndDate.Value, DateTime))

                End If

                TargetQuestion = Nothing

                ' Any action other than the third clears the target, so the answer ends up with
                ' NextInterviewQuestionID 0 when saved.
                If cboNextAction.SelectedIndex <> 2 Then
                    cboNextQuestion.SelectedIndex = -1
                    cboNextQuestion.SelectedIndex = -1
                End If

                If cboNextQuestion.SelectedIndex >= 0 Then
                    TargetQuestion = TargetQuestions(cboNextQuestion.SelectedIndex)
                    uccEffectiveDate.Value = TargetQuestion.EffectiveDate
                    uccEndDate.Value = TargetQuestion.EndDate
                Else
                    uccEffectiveDate.Value = Nothing
                    uccEndDate.Value = Nothing
                End If

                If cboNextAction.SelectedIndex = 2 Then
                    cboNextQuestion.Enabled = True
                    uccEffectiveDate.Enabled = True
                    uccEndDate.Enabled = True
                Else
                    cboNextQuestion.Enabled = False
                    uccEffectiveDate.Enabled = False
                    uccEndDate.Enabled = False
                End If

                CurrentActionIndex = cboNextAction.SelectedIndex
                CurrentQuestionIndex = cboNextQuestion.SelectedIndex

            Catch ex As BusinessObjectException
                ' Rollback puts the previous target and action back with handlers detached, so the
                ' restored selection does not re-validate, and the broken rules are then reported.
                For i As Integer = 0 To TargetQuestions.Count - 1
                    If TargetQuestions(i).InterviewQuestionID = TargetQuestion.InterviewQuestionID Then
                        cboNextQuestion.SelectedIndex = i
                    End If
                Next
                cboNextAction.SelectedIndex = CurrentActionIndex

                HandleException(ex)

            Catch ex As Exception
                HandleException(ex)
            End Try

        Finally
            ' Handlers are reattached only for event-driven calls; a call with Nothing from
            ' LoadNextQuestionData leaves reattaching to that caller. Removing each handler before
            ' adding it keeps a single subscription.
            If Not sender Is Nothing Then
                RemoveHandler cboNextQuestion.SelectedIndexChanged, AddressOf cboNextQuestion_SelectedIndexChanged
                AddHandler cboNextQuestion.SelectedIndexChanged, AddressOf cboNextQuestion_SelectedIndexChanged

                RemoveHandler cboNextAction.SelectedIndexChanged, AddressOf cboNextAction_SelectedIndexChanged
                AddHandler cboNextAction.SelectedIndexChanged, AddressOf cboNextAction_SelectedIndexChanged
            End If
        End Try

    End Sub

    Private Sub cboNextQuestion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNextQuestion.SelectedIndexChanged
        OnNextQuestionChanged(sender)
    End Sub


#End Region


End Class
