' Displays one answer record (a UseCode) beside its question text and lets the user view, add or
' edit its description, in-use flag and sort position. The constructor stores the question, the
' full Answers collection and the single Answer. OnLoad copies the Answer into the controls, which
' then serve as the backing store for the private properties. The sort-order list is built from
' the active answers sharing the Answer's CaptionId, and it must be filled before a sort value is
' selected. On OK, the control values are checked against the other answers and written back to
' the Answer, and DialogResult tells the caller whether anything changed.
Imports DRALENIA.BPDS
Imports WIC.Security
Imports WIC.Participant
Imports WIC.Windows.Common

Public Class frmManageSurveyAnswer
    Inherits BaseForm

#Region "Constructors"

    Public Sub New(ByVal FeatureType As FeatureTypeEnum, ByVal AccessVerb As AccessVerb, ByVal icon As System.Drawing.Icon, ByVal QuestionText As String, ByVal Answers As BusinessObjectCollection, ByVal Answer As UseCode)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Not DesignMode Then
            Me.FeatureType = FeatureType
            Me.RequestedAccess = AccessVerb
            ' The form keeps a clone of the icon rather than the caller's instance.
            Me.Icon = If(icon Is Nothing, Nothing, CType(icon.Clone(), System.Drawing.Icon))
            If Not String.IsNullOrEmpty(QuestionText) AndAlso QuestionText.LastIndexOf("(") >= 0 Then
                ' Drops the last parenthesised suffix and any trailing spaces before it. For
                ' example, "Age (years)" has "(" at index 4, so Substring(0, 4) trimmed gives "Age".
                QuestionText = QuestionText.Substring(0, QuestionText.LastIndexOf("(")).TrimEnd()
            End If
            Me.lblQuestionValue.Text = QuestionText
            Me.Answers = Answers
            Me.Answer = Answer
            ' Called last, once the feature type, requested access and answer data are all
            ' assigned.
            OnCheckAccess()
        End If

    End Sub

#End Region

#Region "Public Properties"

    Public Property Answers As BusinessObjectCollection

    Public Property Answer As UseCode
#End Region

#Region "Private Properties"

    Private Property AnswerID As Integer
        Get
            ' The label is the only store for the ID. An empty label reads back as Nothing, which
            ' is 0 for an Integer, so the setter's 0-to-empty mapping round-trips.
            If Not String.IsNullOrEmpty(Me.lblAnswerIDValue.Text) Then
                Return CInt(Me.lblAnswerIDValue.Text)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As Integer)
            If Value <> 0 Then
                Me.lblAnswerIDValue.Text = CStr(Value)
            Else
                Me.lblAnswerIDValue.Text = String.Empty
            End If


        End Set
    End Property

    Private Property AnswerDescription As String
        Get
            Return Me.txtAnswer.Text.Trim
        End Get
        Set(ByVal Value As String)
            Me.txtAnswer.Text = Value
        End Set
    End Property

    Private Property Active As Boolean
        Get
            Return Me.chkActive.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.chkActive.Checked = Value
        End Set
    End Property

    Private Property SortValue As Integer
        Get
            ' Sort values are 1-based and the combo index is 0-based. With no selection (index
            ' -1), this reads 0.
            Return Me.cboSortValue.SelectedIndex + 1
        End Get
        Set(ByVal Value As Integer)

            ' A value past the last item makes the index setter throw; the catch then leaves the
            ' combo with no selection. For example, 5 against three items is cleared rather than
            ' rejected.
            Try
                If Value > 0 Then
                    Me.cboSortValue.SelectedIndex = Value - 1
                Else
                    Me.cboSortValue.SelectedIndex = -1
                    Me.cboSortValue.SelectedIndex = -1
                End If
            Catch ex As Exception
                Me.cboSortValue.SelectedIndex = -1
                Me.cboSortValue.SelectedIndex = -1
            End Try

        End Set
    End Property

#End Region

#Region "Base Class Overrides"

    Protected Overrides Function HasChanges() As Boolean
        ' Each control value is compared with the Answer, and the first difference reports a
        ' change. With no Answer, only the base result counts.
        If Me.Answer IsNot Nothing Then
            If Me.AnswerID <> Me.Answer.ValueId Then
                Return True
            ElseIf Me.AnswerDescription <> Me.Answer.Description Then
                Return True
            ElseIf Me.Active <> Me.Answer.IsInUse Then
                Return True
            ElseIf Me.SortValue <> Me.Answer.SortValue Then
                Return True
            End If
        End If
        Return MyBase.HasChanges()
    End Function

    Protected Overrides Sub OnFeatureTypeChanged(ByVal e As System.EventArgs)

        ' Feature types other than these two keep whatever help page the base set.
        Select Case Me.FeatureType
            Case FeatureTypeEnum.SATEUseCodeAnswers
                Me.SetHelpPage("RefUtil\State_Use_Answer_SCREEN.htm")
            Case FeatureTypeEnum.LocalUseCodeAnswers
                Me.SetHelpPage("AppAdmin\Local_Use_Answer_SCREEN.htm")
        End Select
        MyBase.OnFeatureTypeChanged(e)

    End Sub


    ''' <summary>
    ''' Builds the list of available sort values for the answers combo; 
    ''' Example: if there are 3 active answers, the list will contain 1,2,3.
    ''' </summary>
    Private Sub LoadSortValues()

        ' The count starts at 1 for this answer's own slot. Each other in-use answer with the same
        ' CaptionId adds one. With two active siblings and one inactive sibling, i is 3 and the
        ' list holds "1", "2", "3". Me.Answer is read here, and the only caller runs this only
        ' when Answer is set.
        Dim i As Integer = 1
        If Me.Answers IsNot Nothing Then
            For Each ua As UseCode In Me.Answers
                If ua.CaptionId = Me.Answer.CaptionId AndAlso ua.ValueId <> Me.Answer.ValueId AndAlso ua.IsInUse Then
                    i += 1
                End If
            Next
        End If

        ' Clearing first keeps a repeated call from appending a second run of numbers.
        WIC.Common.Utilities.ClearComboBox(Me.cboSortValue)

        For j As Integer = 1 To i
            Me.cboSortValue.Items.Add(CStr(j))
        Next

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor

            MyBase.OnLoad(e)
            If Me.Answer IsNot Nothing Then
                Me.AnswerID = Me.Answer.ValueId
                Me.AnswerDescription = Me.Answer.Description
                Me.Active = Me.Answer.IsInUse
                ' The list must exist before SortValue is set, or the index assignment would fall
                ' into the setter's catch and leave nothing selected.
                Me.LoadSortValues()
                Me.SortValue = Me.Answer.SortValue
                ' Setting Checked to its current value raises no CheckedChanged event. The handler
                ' is therefore called directly so the sort combo's enabled state and selection
                ' match the loaded flag.
                Me.chkActive_CheckedChanged(Me.chkActive, EventArgs.Empty)
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Protected Overrides Sub OnModeChanged(ByVal e As System.EventArgs)

        Select Case Me.Mode
            Case FormModeTypeEnum.Edit
                Select Case Me.FeatureType
                    Case FeatureTypeEnum.SATEUseCodeAnswers
                        Me.Text = "Edit State Use Answer"
                    Case FeatureTypeEnum.LocalUseCodeAnswers
                        Me.Text = "Edit Local Use Answer"
                End Select
            Case FormModeTypeEnum.Insert
                Select Case Me.FeatureType
                    Case FeatureTypeEnum.SATEUseCodeAnswers
                        Me.Text = "Add State Use Answer"
                    Case FeatureTypeEnum.LocalUseCodeAnswers
                        Me.Text = "Add Local Use Answer"
                End Select
            ' Any mode other than Edit or Insert is treated as read-only. The answer fields are
            ' locked, OK is hidden, and Cancel becomes the Close and accept button.
            Case Else
                Me.txtAnswer.Enabled = False
                Me.chkActive.Enabled = False
                Me.btnOK.Visible = False
                Me.AcceptButton = Me.btnCancel
                Me.btnCancel.Text = "Close"
                Select Case Me.FeatureType
                    Case FeatureTypeEnum.SATEUseCodeAnswers
                        Me.Text = "View State Use Answer"
                    Case FeatureTypeEnum.LocalUseCodeAnswers
                        Me.Text = "View Local Use Answer"
                End Select
        End Select

        MyBase.OnModeChanged(e)

    End Sub

    Protected Overrides Sub OnVerifyControls(ByVal BrokenRules As DRALENIA.BPDS.Rules)
        ' A blank or whitespace-only description adds an Information rule tied to the answer box's
        ' Tag.
        If String.IsNullOrEmpty(Me.AnswerDescription) Then
            Dim s As String = WIC.Common.ResourceManager.GetString(10604D, Me.lblAnswer.Text)
            BrokenRules.Add(Rule.LevelTypeEnum.Information, s, "", CStr(Me.txtAnswer.Tag))
        Else
            If Me.Answers IsNot Nothing Then
                Dim newDesc As String = Me.AnswerDescription
                Dim currentCaptionId As Integer = Me.Answer.CaptionId
                Dim currentAnswerId As Integer = Me.AnswerID
                ' The trimmed new text is compared with each other answer under the same
                ' CaptionId, using case-sensitive equality on the stored descriptions. The loop
                ' stops at the first match, so at most one duplicate rule is added.
                For Each a As UseCode In Me.Answers
                    If a.CaptionId = currentCaptionId AndAlso a.ValueId <> currentAnswerId Then
                        If a.Description = newDesc Then
                            Dim s As String = WIC.Common.ResourceManager.GetString(10637D, Me.lblAnswer.Text)
                            BrokenRules.Add(Rule.LevelTypeEnum.Information, s, "", CStr(Me.txtAnswer.Tag))
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

        MyBase.OnVerifyControls(BrokenRules)

    End Sub

#End Region

#Region "Control Event Handlers"

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Verify runs before anything is written back. If it raises, the catch below keeps the
            ' form open and the Answer unchanged.
            Me.Verify()
            If Me.HasChanges Then
                If Me.Answer IsNot Nothing Then
                    Me.Answer.Description = Me.AnswerDescription
                    Me.Answer.IsInUse = Me.Active
                    Me.Answer.SortValue = Me.SortValue
                End If
                ' The OK button has no DialogResult of its own. The form closes only when this
                ' value is set; it is set after the answer takes its values, as under Mono setting
                ' it raises FormClosing at once, which asked to save changes not yet taken.
                Me.DialogResult = DialogResult.OK
            Else
                ' Ensures the edit form gets closed even if no changes were made
                Me.DialogResult = DialogResult.Abort
            End If
        Catch ex As Exception
            ' None cancels any result set earlier in the Try, so the dialog stays open after the
            ' error is shown.
            Me.DialogResult = DialogResult.None
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub chkActive_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkActive.CheckedChanged
        Try
            ' Only modes whose enum value is above View react. In View mode, the combo is left as
            ' loaded.
            If Me.Mode > FormModeTypeEnum.View Then
                If Me.chkActive.Checked Then
                    Me.cboSortValue.Enabled = True
                    ' Re-checking restores the stored position. An answer without one goes last:
                    ' with three items, SortValue 3 selects index 2.
                    If Me.Answer.SortValue > 0 Then
                        Me.SortValue = Me.Answer.SortValue
                    Else
                        Me.SortValue = Me.cboSortValue.Items.Count
                    End If
                Else
                    ' Unchecking clears the selection, so SortValue reads 0 and HasChanges sees
                    ' the change when the stored value was non-zero.
                    Me.cboSortValue.SelectedIndex = -1
                    Me.cboSortValue.SelectedIndex = -1
                    Me.cboSortValue.Enabled = False
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
