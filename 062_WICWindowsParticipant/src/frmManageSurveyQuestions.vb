' Loads one of two question sets and shows them, and selecting a question loads its answers into
' the second list. FeatureType picks the set: the state set, or the local set of the staff
' member's agency. The question and answer dialogs get the object to edit together with the whole
' loaded collection. After OK, this form saves that same object through the participant service
' agent and then reloads the list it came from. The casts in ShowQuestion and ShowAnswer depend on
' the add handlers creating state or local objects to match IsStateQuestions.
Imports DRALENIA.BPDS
Imports WIC.Participant
Imports WIC.Windows.Common
Imports WIC.Security

''' <summary>
''' Lists the survey questions and opens frmManageSurveyQuestion to add, edit or view one: the
''' state use questions under FeatureTypeEnum.RefUtil (reference utility), the local use questions
''' of the signed-in staff member's agency under FeatureTypeEnum.AppAdmin (system administration).
''' Below them it lists the selected question's answers and opens frmManageSurveyAnswer to add,
''' edit or view one.
''' </summary>
Public Class frmManageSurveyQuestions
    Inherits BaseForm

    ''' <summary>
    ''' Holds the last fetched question set. LoadQuestions replaces it, and the question dialog
    ''' receives it whole.
    ''' </summary>
    Private mQuestions As BusinessObjectCollection
    ''' <summary>
    ''' For state questions this holds every question's answers, and for local questions only those
    ''' fetched for the selected caption. The answer dialog receives it whole.
    ''' </summary>
    Private mAnswers As BusinessObjectCollection

    Public Sub New(ByVal FeatureType As FeatureTypeEnum, ByVal AccessVerb As AccessVerb)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The feature and access check is skipped when the designer builds the form.
        If (Not Me.DesignMode) Then
            Me.FeatureType = FeatureType
            Me.RequestedAccess = AccessVerb
            Me.OnCheckAccess()
        End If
    End Sub

#Region "Private Methods"

    ''' <summary>
    ''' Only RefUtil means the state set; any other feature type, AppAdmin included, is treated as
    ''' the local set.
    ''' </summary>
    Private ReadOnly Property IsStateQuestions() As Boolean
        Get
            Return Me.FeatureType = FeatureTypeEnum.RefUtil
        End Get
    End Property

    Private Sub LoadQuestions()
        Dim manager As ServiceAgents.ParticipantServicesAgent = ServiceAgents.Instance.ParticipantServicesAgent
        If IsStateQuestions Then
            mQuestions = manager.GetStateUseCaptions()
        Else
            ' Local questions are limited to the agency of the signed-in staff member's location.
            mQuestions = manager.GetLocalUseCaptions(WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId)
        End If

        ' Clearing first keeps a reload after a save from adding the rows a second time.
        lvwQuestions.Items.Clear()
        For Each question As UseCaption In mQuestions
            Dim item As New ListViewItem(question.Description)
            item.SubItems.Add(LocalCache.ReferenceDictionary.WicStatus.GetDescription(question.WicStatus))
            ' The position column is left blank for questions not in use.
            item.SubItems.Add(If(question.IsInUse, CStr(question.Ordinalposition), String.Empty))
            item.SubItems.Add(LocalCache.ReferenceDictionary.UseCodeRequired.GetDescription(question.Required))
            ' The Tag keeps the object itself, so SelectedQuestion and btnEdit_Click get it back
            ' without a lookup.
            item.Tag = question
            lvwQuestions.Items.Add(item)
        Next
    End Sub

    Private Sub ShowQuestion(ByVal question As UseCaption, ByVal access As AccessVerb)
        Using frm As New frmManageSurveyQuestion(Me.FeatureType, access, Me.Icon, mQuestions, question)
            ' Only OK saves. The object saved is the one passed in, so whatever the dialog changed
            ' on it is what gets stored.
            If frm.ShowDialog(Me) = DialogResult.OK Then
                Dim manager As ServiceAgents.ParticipantServicesAgent = ServiceAgents.Instance.ParticipantServicesAgent
                If IsStateQuestions Then
                    manager.SaveStateUseCaption(CType(question, StateUseCaption))
                Else
                    manager.SaveLocalUseCaption(CType(question, LocalUseCaption))
                End If
                ' Reloads so the list shows the saved values and a newly added question.
                LoadQuestions()
            End If
        End Using
    End Sub

    Private ReadOnly Property SelectedQuestion() As UseCaption
        Get
            ' Returns Nothing when no row is selected, and the first selected row otherwise.
            Return If(lvwQuestions.SelectedItems.Count = 0, Nothing, CType(lvwQuestions.SelectedItems(0).Tag, UseCaption))
        End Get
    End Property

    ''' <summary>Lists the answers of the selected question (the state's answers of every question are read, as the answer dialog checks them by caption).</summary>
    Private Sub LoadAnswers()
        ' Clearing before the selection check leaves the answer list empty when no question is
        ' selected.
        lvwAnswers.Items.Clear()
        If SelectedQuestion Is Nothing Then Return
        Dim manager As ServiceAgents.ParticipantServicesAgent = ServiceAgents.Instance.ParticipantServicesAgent
        ' State answers are fetched for every question and filtered below. Local answers are
        ' fetched by the caption id converted to a string.
        mAnswers = If(IsStateQuestions, CType(manager.GetAllStateUseCodes(), BusinessObjectCollection), manager.GetLocalUseCodes(CStr(SelectedQuestion.CaptionId)))
        For Each answer As UseCode In mAnswers
            ' A question with CaptionId 7 shows only the answers whose CaptionId is 7.
            If answer.CaptionId <> SelectedQuestion.CaptionId Then Continue For
            Dim item As New ListViewItem(answer.Description)
            item.SubItems.Add(If(answer.IsInUse, "Yes", "No"))
            ' The sort column is left blank for answers not in use.
            item.SubItems.Add(If(answer.IsInUse, CStr(answer.SortValue), String.Empty))
            item.Tag = answer
            lvwAnswers.Items.Add(item)
        Next
    End Sub

    Private Sub ShowAnswer(ByVal answer As UseCode, ByVal access As AccessVerb)
        ' SelectedQuestion must not be Nothing here, since its DescriptionAndCaptionID is read.
        Using frm As New frmManageSurveyAnswer(Me.FeatureType, access, Me.Icon, SelectedQuestion.DescriptionAndCaptionID, mAnswers, answer)
            If frm.ShowDialog(Me) = DialogResult.OK Then
                Dim manager As ServiceAgents.ParticipantServicesAgent = ServiceAgents.Instance.ParticipantServicesAgent
                If IsStateQuestions Then
                    manager.SaveStateUseCode(CType(answer, StateUseCode))
                Else
                    manager.SaveLocalUseCode(CType(answer, LocalUseCode))
                End If
                ' Only the answers are reloaded; the question list and its selection stay as they
                ' are.
                LoadAnswers()
            End If
        End Using
    End Sub

#End Region

#Region "Event Handlers"

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        Try
            Me.Text = If(IsStateQuestions, "State Use Questions", "Local Use Questions")
            ' Adding questions and answers both need Add permission on this form's feature.
            btnAdd.Enabled = CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, Me.FeatureType)
            btnAddAnswer.Enabled = btnAdd.Enabled
            LoadQuestions()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            Dim question As UseCaption
            If IsStateQuestions Then
                question = New StateUseCaption
            Else
                question = New LocalUseCaption
                question.AgencyId = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
            End If
            ShowQuestion(question, AccessVerb.Add)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, lvwQuestions.DoubleClick
        Try
            If lvwQuestions.SelectedItems.Count = 0 Then Return
            ' Without Edit permission the dialog is opened with View access instead of being
            ' refused.
            Dim access As AccessVerb = If(CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, Me.FeatureType), AccessVerb.Edit, AccessVerb.View)
            ShowQuestion(CType(lvwQuestions.SelectedItems(0).Tag, UseCaption), access)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub lvwQuestions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwQuestions.SelectedIndexChanged
        Try
            ' Each selection change fetches the answers again from the service.
            LoadAnswers()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnAddAnswer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAnswer.Click
        Try
            ' Adding an answer does nothing when no question is selected.
            If SelectedQuestion Is Nothing Then Return
            Dim answer As UseCode
            If IsStateQuestions Then
                answer = New StateUseCode
            Else
                answer = New LocalUseCode
                ' A local answer takes the agency of its question, not the staff member's.
                answer.AgencyId = SelectedQuestion.AgencyId
            End If
            ' The caption id ties the new answer to its question, so the filter in LoadAnswers
            ' lists it after the reload.
            answer.CaptionId = SelectedQuestion.CaptionId
            ShowAnswer(answer, AccessVerb.Add)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnEditAnswer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditAnswer.Click, lvwAnswers.DoubleClick
        Try
            If lvwAnswers.SelectedItems.Count = 0 Then Return
            ' The same permission rule as for questions: Edit permission gives Edit, otherwise
            ' View.
            Dim access As AccessVerb = If(CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, Me.FeatureType), AccessVerb.Edit, AccessVerb.View)
            ShowAnswer(CType(lvwAnswers.SelectedItems(0).Tag, UseCode), access)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

End Class
