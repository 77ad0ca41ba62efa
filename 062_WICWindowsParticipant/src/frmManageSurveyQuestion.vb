' Runs a dialog that adds, edits or views one survey question held in a UseCaption, checked
' against a collection of sibling questions. The feature type picks the service call, help page,
' title and layout, and the mode decides which controls can be edited. OnLoad fills both combo
' boxes and copies the question into the controls through private properties that turn control
' state into values. The status combo handler then disables the position buttons that other
' questions with the same status already hold. On OK, validation runs, and the control values are
' written back into Question only when HasChanges finds a difference.
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Security

Public Class frmManageSurveyQuestion
    Inherits BaseForm

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Sibling questions used for the position slots and the duplicate-description check; when
    ''' Nothing, both are skipped.
    ''' </summary>
    Private mQuestions As BusinessObjectCollection
    ''' <summary>
    ''' Question being edited; when Nothing, HasChanges defers to the base class and OK writes no
    ''' values back.
    ''' </summary>
    Private mQuestion As UseCaption

    Public Sub New(ByVal FeatureType As FeatureTypeEnum, ByVal AccessVerb As AccessVerb, _
        ByVal Icon As Icon, _
        ByVal Questions As BusinessObjectCollection, _
        ByVal Question As UseCaption)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        If (Not Me.DesignMode) Then

            ' Clone gives the form its own Icon copy; the null-conditional leaves Icon Nothing
            ' when no icon is passed.
            Me.Icon = CType(Icon?.Clone(), Icon)

            Me.Questions = Questions
            Me.Question = Question

            Me.FeatureType = FeatureType
            Me.RequestedAccess = AccessVerb

            Me.OnCheckAccess()
        End If
    End Sub

    ''' <summary>
    ''' Asks the participant service on every read whether the caption id is referenced: RefUtil
    ''' passes it as the second argument and AppAdmin as the fourth; a Nothing question or any other
    ''' feature type yields False.
    ''' </summary>
    Private ReadOnly Property QuestionIsInUse() As Boolean
        Get
            If (Me.Question IsNot Nothing) Then
                Select Case FeatureType
                    Case FeatureTypeEnum.RefUtil
                        Return Instance.ParticipantServicesAgent().SurveyItemIsInUse(Nothing, CStr(Question.CaptionId), Nothing, Nothing)
                    Case FeatureTypeEnum.AppAdmin
                        Return Instance.ParticipantServicesAgent().SurveyItemIsInUse(Nothing, Nothing, Nothing, CStr(Question.CaptionId))
                End Select
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Maps the six position radio buttons to 1 through 6, and reads 0 when none of them is
    ''' checked, such as when rdoNotInUse is selected.
    ''' </summary>
    Private Property OrdinalPosition() As Integer
        Get
            Dim pos As Integer = 0
            If (rdoFirst.Checked) Then
                pos = 1
            ElseIf (rdoSecond.Checked) Then
                pos = 2
            ElseIf (rdoThird.Checked) Then
                pos = 3
            ElseIf (rdoFourth.Checked) Then
                pos = 4
            ElseIf (rdoFifth.Checked) Then
                pos = 5
            ElseIf (rdoSixth.Checked) Then
                pos = 6
            End If
            Return pos
        End Get
        Set(ByVal Value As Integer)
            If (Value = 1) Then
                rdoFirst.Checked = True
            ElseIf (Value = 2) Then
                rdoSecond.Checked = True
            ElseIf (Value = 3) Then
                rdoThird.Checked = True
            ElseIf (Value = 4) Then
                rdoFourth.Checked = True
            ElseIf (Value = 5) Then
                rdoFifth.Checked = True
            ElseIf (Value = 6) Then
                rdoSixth.Checked = True
            Else
                If (Not rdoNotInUse.Checked) Then
                    rdoNotInUse.Checked = True
                End If
            End If
            ' The Nothing sender makes the handler skip its reset to rdoNotInUse, so the position
            ' just chosen stays checked while slot enabling is refreshed.
            cboWicStatus_SelectedIndexChanged(Nothing, Nothing)
        End Set
    End Property

    Private Property DateReset() As Date
        Get
            ' The date lives only as label text, so an empty or unparsable label reads back as
            ' Date.MinValue.
            Try
                Return CDate(Me.lblLastClearedResetValue.Text)
            Catch ex As Exception
                Return Date.MinValue
            End Try

        End Get
        Set(ByVal Value As Date)
            ' MinValue and MaxValue themselves count as no date and blank the label, which then
            ' reads back as MinValue.
            If (Date.MinValue < Value AndAlso Value < Date.MaxValue) Then
                ' This format keeps whole seconds only, which is why HasChanges truncates both
                ' dates before comparing.
                lblLastClearedResetValue.Text = Value.ToString("MM/dd/yyyy hh:mm:ss tt")
            Else
                lblLastClearedResetValue.Text = String.Empty
            End If
        End Set
    End Property

    Public Property Questions() As BusinessObjectCollection
        Get
            Return mQuestions
        End Get
        Set(ByVal Value As BusinessObjectCollection)
            mQuestions = Value
        End Set
    End Property

    Public Property Question() As UseCaption
        Get
            Return mQuestion
        End Get
        Set(ByVal Value As UseCaption)
            mQuestion = Value
        End Set
    End Property

    Private Property QuestionDescription() As String
        Get
            Return txtQuestion.Text.Trim()
        End Get
        Set(ByVal Value As String)
            txtQuestion.Text = Value
        End Set
    End Property

    Private Property QuestionID() As Integer
        Get
            ' An empty label and 0 map to each other in both directions.
            If (Not String.IsNullOrEmpty(lblQuestionIDValue.Text)) Then
                Return CInt(lblQuestionIDValue.Text)
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            If (value <> 0) Then
                lblQuestionIDValue.Text = CStr(value)
            Else
                lblQuestionIDValue.Text = String.Empty
            End If
        End Set
    End Property

    Private Property Required() As String
        Get
            Dim Value As String = String.Empty
            ' Empty string means nothing is selected; OnVerifyControls reports that as missing.
            If (cboRequired.SelectedIndex >= 0) Then
                Value = CStr(cboRequired.SelectedValue)
            End If
            Return Value
        End Get
        Set(ByVal value As String)
            WIC.Common.Utilities.SetComboBoxValue(cboRequired, value)
        End Set
    End Property

    Private Property WicStatus() As String
        Get
            Dim Value As String = String.Empty
            ' Empty string means no status is selected; GetOrdinalSlots then matches only
            ' questions whose status is also empty.
            If (cboWicStatus.SelectedIndex >= 0) Then
                Value = CStr(cboWicStatus.SelectedValue)
            End If
            Return Value
        End Get
        Set(ByVal Value As String)
            WIC.Common.Utilities.SetComboBoxValue(cboWicStatus, Value)
        End Set
    End Property

    ''' <summary>
    ''' Builds a six-element array where index i holds the caption id of the sibling with the
    ''' current status at position i + 1, or 0 when free; for example, question 42 at position 3
    ''' gives Slots(2) = 42. Positions outside 1 to 6 are ignored, and if two siblings share a
    ''' position the later one wins.
    ''' </summary>
    Private Function GetOrdinalSlots() As Integer()
        Dim Slots(5) As Integer
        Dim selectedWicStatus As String = WicStatus
        Dim Question As UseCaption
        If Questions IsNot Nothing Then
            For Each Question In Questions
                If (selectedWicStatus = Question.WicStatus) AndAlso (Question.Ordinalposition >= 1 AndAlso Question.Ordinalposition <= 6) Then
                    Slots(Question.Ordinalposition - 1) = Question.CaptionId
                End If
            Next
        End If
        Return Slots
    End Function

    Protected Overrides Function HasChanges() As Boolean

        If Me.Question IsNot Nothing Then
            Dim reset1 As Date = Me.DateReset
            ' Strips sub-second ticks so the value matches the label's whole-second text;
            ' 10:15:30.750 becomes 10:15:30.
            reset1 = reset1.AddTicks(-1 * (Me.DateReset.Ticks Mod TimeSpan.TicksPerSecond))

            Dim reset2 As Date = Me.Question.DateReset
            reset2 = reset2.AddTicks(-1 * (reset2.Ticks Mod TimeSpan.TicksPerSecond))

            ' Any single field that differs from the stored question counts as a change.
            If (Me.WicStatus <> Question.WicStatus) Then Return True
            If (Me.QuestionID <> Question.CaptionId) Then Return True
            If (Me.QuestionDescription <> Question.Description) Then Return True
            If (Me.Required <> Question.Required) Then Return True
            If (Me.OrdinalPosition <> Question.Ordinalposition) Then Return True
            If (reset1 <> reset2) Then Return True

        End If

        ' Reached when Question is Nothing or no field differs.
        Return MyBase.HasChanges()

    End Function

    Protected Overrides Sub OnFeatureTypeChanged(ByVal e As System.EventArgs)

        Dim hgt As Integer
        Select Case Me.FeatureType
            Case Security.FeatureTypeEnum.RefUtil
                ' RefUtil hides the first layout row and shrinks the form by that row's height so
                ' no empty band remains.
                hgt = CInt(Me.tlpLayoout.RowStyles(0).Height)
                tlpLayoout.RowVisible(0) = False
                Me.Height = Me.Height - hgt
                Me.SetHelpPage("RefUtil\State_Use_Question_SCREEN.htm")
            Case FeatureTypeEnum.AppAdmin
                Me.SetHelpPage("AppAdmin\Local_Use_Question_SCREEN.htm")
        End Select

        MyBase.OnFeatureTypeChanged(e)
    End Sub

    Protected Overrides Sub OnModeChanged(ByVal e As System.EventArgs)

        Select Case Me.Mode

            Case FormModeTypeEnum.Update
                Select Case Me.FeatureType
                    Case FeatureTypeEnum.RefUtil
                        Me.Text = "Edit State Use Question"
                    Case FeatureTypeEnum.AppAdmin
                        Me.Text = "Edit Local Use Question"
                End Select
                ' The status can only change while the service reports the question unused; the
                ' service is queried each time Update mode is applied.
                cboWicStatus.Enabled = Not QuestionIsInUse

            Case FormModeTypeEnum.Insert
                Select Case Me.FeatureType
                    Case FeatureTypeEnum.RefUtil
                        Me.Text = "Add State Use Question"
                    Case FeatureTypeEnum.AppAdmin
                        Me.Text = "Add Local Use Question"
                End Select
                ' A new question has no collected answers to clear, so the button and the
                ' last-cleared label are hidden.
                btnClearCollectedAnswers.Visible = False
                lblLastClearedResetValue.Visible = False

            ' Every other mode is read-only: inputs are disabled, OK is hidden, and Cancel becomes
            ' the Close button that Enter activates.
            Case Else
                cboRequired.Enabled = False
                cboWicStatus.Enabled = False
                txtQuestion.Enabled = False
                btnClearCollectedAnswers.Enabled = False
                btnOK.Visible = False
                Me.AcceptButton = btnCancel
                btnCancel.Text = "Close"
                Select Case Me.FeatureType
                    Case FeatureTypeEnum.RefUtil
                        Me.Text = "View State Use Question"
                    Case FeatureTypeEnum.AppAdmin
                        Me.Text = "View Local Use Question"
                End Select

        End Select

        MyBase.OnModeChanged(e)

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Try
            ' Detached during load so filling the combos and setting WicStatus does not reset the
            ' position to rdoNotInUse; the OrdinalPosition setter still refreshes the slots by
            ' calling the handler directly.
            RemoveHandler cboWicStatus.SelectedIndexChanged, AddressOf cboWicStatus_SelectedIndexChanged
            Me.Cursor = Cursors.WaitCursor

            MyBase.OnLoad(e)

            WIC.LocalCache.ReferenceDictionary.WicStatus.Load(cboWicStatus, Nothing)
            WIC.LocalCache.ReferenceDictionary.UseCodeRequired.Load(cboRequired, Me.Mode = FormModeTypeEnum.Lookup, Nothing)

            ' OrdinalPosition is set after WicStatus because its refresh reads the selected status
            ' to find the occupied slots.
            If (Question IsNot Nothing) Then
                QuestionID = Question.CaptionId
                QuestionDescription = Question.Description
                WicStatus = Question.WicStatus
                Required = Question.Required
                OrdinalPosition = Question.Ordinalposition
                DateReset = Question.DateReset
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            ' Reattached only for modes above zero, the same test the handler makes, so user
            ' status changes are tracked only then.
            If Me.Mode > 0 Then
                AddHandler cboWicStatus.SelectedIndexChanged, AddressOf cboWicStatus_SelectedIndexChanged
            End If
        End Try
    End Sub

    Protected Overrides Sub OnVerifyControls(ByVal BrokenRules As Rules)

        ' The status is required only while its combo box is visible.
        If (cboWicStatus.Visible AndAlso String.IsNullOrEmpty(Me.WicStatus)) Then
            Dim msg As String = ResourceManager.GetString(10041, New String() {lblWICCategory.Text})
            BrokenRules.Add(Nothing, msg, "", CStr(cboWicStatus.Tag))
        End If

        If (String.IsNullOrEmpty(Me.QuestionDescription)) Then
            Dim msg As String = ResourceManager.GetString(10604, New String() {lblQuestion.Text})
            BrokenRules.Add(Nothing, msg, "", CStr(txtQuestion.Tag))
        Else
            ' A duplicate is another question with the same status and the same trimmed
            ' description but a different id; one message is added however many duplicates exist.
            If Questions IsNot Nothing Then
                Dim selectedQuestionDescription As String = QuestionDescription
                Dim selectedWicStatus As String = WicStatus
                Dim selectedId As Integer = QuestionID
                Dim Question As UseCaption
                For Each Question In Questions
                    If (Question.WicStatus = selectedWicStatus) AndAlso (Question.Description = selectedQuestionDescription) AndAlso (Question.CaptionId <> selectedId) Then
                        Dim msg As String = ResourceManager.GetString(10637, New String() {lblQuestion.Text})
                        BrokenRules.Add(Nothing, msg, "", CStr(txtQuestion.Tag))
                        Exit For
                    End If
                Next
            End If
        End If

        If (String.IsNullOrEmpty(Me.Required)) Then
            Dim msg As String = ResourceManager.GetString(10041, New String() {lblRequireanAnswer.Text})
            BrokenRules.Add(Nothing, msg, "", CStr(cboRequired.Tag))
        End If

        MyBase.OnVerifyControls(BrokenRules)

    End Sub

    Private Sub cboWicStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWicStatus.SelectedIndexChanged
        Try
            ' A Nothing sender comes from the OrdinalPosition setter; a real status change clears
            ' the position, because the occupied slots differ per status.
            If (Me.Mode > 0) Then
                If (sender IsNot Nothing) Then
                    Me.rdoNotInUse.Checked = True
                End If
                Dim Slots As Integer() = GetOrdinalSlots()
                Dim i As Integer
                ' Each button is found by name, "rdo" plus the ordinal words for i + 1; a slot
                ' held by another question is disabled, while free slots and this question's own
                ' slot stay enabled. For example, Slots(1) = 17 with QuestionID 42 disables the
                ' second button.
                For i = 0 To Slots.Count - 1
                    Dim Ctls() As Control = Me.Controls.Find("rdo" & WIC.Common.Utilities.ConvertNumberToOrdinalWords(i + 1), True)
                    Dim rdoPos As RadioButton = CType(If(Ctls IsNot Nothing AndAlso Ctls.Count > 0, Ctls(0), Nothing), RadioButton)
                    If (rdoPos IsNot Nothing) Then
                        If Slots(i) > 0 AndAlso Slots(i) <> Me.QuestionID Then
                            rdoPos.Enabled = False
                        Else
                            rdoPos.Enabled = True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnClearCollectedAnswers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCollectedAnswers.Click
        Try
            ' Only updates the label; the new date reaches Question when OK is accepted.
            DateReset = Date.Now
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Me.Verify()
            If (Me.HasChanges()) Then
                If (Me.Question IsNot Nothing) Then
                    Me.Question.WicStatus = WicStatus
                    Me.Question.Description = QuestionDescription
                    Me.Question.Required = Required
                    ' Only positions 1 to 6 mark the question as in use; any other value is stored
                    ' as position 0.
                    Me.Question.IsInUse = (1 <= OrdinalPosition AndAlso OrdinalPosition <= 6)
                    Me.Question.Ordinalposition = If(Me.Question.IsInUse, Me.OrdinalPosition, 0)
                    Me.Question.DateReset = DateReset
                End If
                ' Set after the question takes its values: under Mono it raises FormClosing at once.
                Me.DialogResult = DialogResult.OK
            Else
                ' Abort tells the caller that nothing was changed.
                Me.DialogResult = DialogResult.Abort
            End If

        Catch ex As Exception
            ' None keeps the dialog open after an error so the user can correct the input.
            Me.DialogResult = DialogResult.None
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

#End Region

End Class
