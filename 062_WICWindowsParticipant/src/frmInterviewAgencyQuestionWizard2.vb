''' <summary>
''' Edits one agency interview question and its answers as a wizard step that can either step back
''' or finish. On load, LoadPropertyNames turns business-class properties into grid column names,
''' and LoadData then fills the name and question boxes, the answer type combo and the answer grid
''' from the shared Package. Grid buttons add, delete, reorder or open advanced options for answer
''' rows, and SortValue is renumbered from 1 after each change. The Can* handlers allow these edits
''' according to question type and form mode. Previous and OK both call Verify, check HasChanges and
''' write through SaveChanges before they set DialogResult.
''' </summary>
Public Class frmInterviewAgencyQuestionWizard2
    Inherits WIC.Windows.Common.BaseForm
    Implements WIC.Participant.IInterviewAgencyPackage

#Region " Class Members "

    ' Class-level variables used to maintain state for the Form

    Private mPackage As WIC.Participant.InterviewAgencyPackage   ' class-level variable to hold package data already cleaned up
    Private mEditPackage As WIC.Participant.InterviewAgencyPackage
    ''' <summary>
    ''' Set to True only by the Previous button, alongside DialogResult.No, so the calling wizard
    ''' can tell a step back apart from other ways the dialog closes.
    ''' </summary>
    Private mPreviousSelected As Boolean

    ''' <summary>
    ''' Prepended to property names to form the editable text column names, and passed to the grid's
    ''' UpdateRow together with description pairs so that text values land in the EDIT_ columns.
    ''' </summary>
    Private Const EditPrefix As String = "EDIT_"

    ''' <summary>
    ''' Grid column names resolved at run time by LoadPropertyNames; they hold Nothing until OnLoad
    ''' runs, so grid code must not run before that.
    ''' </summary>
    Private ColQuestionName As String
    Private ColQuestionText As String
    Private ColAnswerType As String
    Private ColQuestionID As String
    Private ColAnswerID As String
    Private ColAnswerSortValue As String
    Private ColAnswerActive As String
    Private ColAnswerCreateUserID As String
    Private ColEditQuestionName As String
    Private ColEditQuestionText As String
    Private ColEditAnswerText As String
    Private ColAnswerRiskFactorIDs As String
    Private ColAnswerRequireComment As String
    Private ColAnswerNextQuestionID As String
    Private ColAnswerCreateDate As String
    Private ColAnswerNextAction As String
    ''' <summary>
    ''' Header captions for the three visible answer columns; HeaderAnswerText also names the answer
    ''' items on the results control.
    ''' </summary>
    Private HeaderAnswerText As String
    Private HeaderAnswerActive As String
    Private HeaderAnswerID As String

    ''' <summary>
    ''' Values serve as column indices into tlpCommandButtons, so OK is column 2; the order must
    ''' match the designer layout.
    ''' </summary>
    Private Enum CommandButtonsColumnIndex
        None
        Previous
        OK
        Cancel
    End Enum

    ''' <summary>
    ''' Row indices into tlpAnswers: AnswerType is row 0, which holds the answer type combo, and
    ''' Answers is row 1.
    ''' </summary>
    Private Enum AnswersRowIndex
        AnswerType
        Answers
    End Enum

#End Region

#Region " Constructors "

    Public Sub New()

    End Sub

    Public Sub New(ByVal FormTitle As String, _
               ByVal FeatureType As Wic.Security.FeatureTypeEnum, _
               ByVal FormMode As Wic.Windows.Common.FormModeTypeEnum)
        ' All form setup is left to the base form; hooks such as OnInitialize, OnModeChanged and
        ' OnFeatureTypeChanged are driven from there.
        MyBase.New(FormTitle, FeatureType, FormMode)

    End Sub

#End Region

#Region " Properties "

    Public Property PreviousSelected() As Boolean
        Get
            Return mPreviousSelected
        End Get
        Set(ByVal value As Boolean)
            mPreviousSelected = value
        End Set
    End Property

    ''' <summary>
    '''     A property that will hold data and DB caches references 
    '''     about an Agency.
    ''' </summary>
    Public Property Package() As WIC.Participant.InterviewAgencyPackage Implements WIC.Participant.IInterviewAgencyPackage.Package
        Get
            ' An empty package is created on first read, so Package never returns Nothing, but the
            ' Question and Agency fields that the rest of the form reads are only present once a
            ' caller assigns a populated package.
            If (mPackage Is Nothing) Then
                mPackage = New WIC.Participant.InterviewAgencyPackage()
            End If
            Return mPackage
        End Get
        Set(ByVal value As WIC.Participant.InterviewAgencyPackage)
            mPackage = value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    '''     Adds the columns to the grid.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub AddColumns()
        ' Called from LoadGridData, UpdateRow and AddNewAnswer, so it must tolerate repeated
        ' calls.
        With Answers.dgvResults
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToAddRows = False

            If (Mode = Windows.Common.FormModeTypeEnum.Read) Then
                .StyleAsReadOnly()
            End If

            ' Columns are built only once. Later calls skip this block and only reapply the
            ' display order, which prevents duplicate columns.
            If (.Columns.Count = 0) Then

                ' Textbox:        Answers
                .AddTextBoxColumn(ColEditAnswerText, GetType(String), Nothing)

                ' Checkbox:       Active
                .AddCheckBoxColumn(ColAnswerActive, GetType(Boolean), Nothing)

                ' DB Columns:     All columns from the InterviewAnswer table.
                .AddColumns(GetType(WIC.Common.InterviewAnswer))

                ' DB Columns:     All columns from the InterviewAgencyRiskFactor table.
                .AddColumns(GetType(WIC.Participant.InterviewAgencyRiskFactor))

                ' The text column gets a flag that is True in Read mode or for SA and T/F
                ' questions, the same cases in which LoadAnswerTypes styles the whole grid
                ' read-only.
                .StyleColumn(ColEditAnswerText, HeaderAnswerText, _
                      DataGridViewContentAlignment.MiddleLeft, 150, _
                      Integer.MinValue, Nothing, Nothing, _
                      True, DataGridViewColumnSortMode.NotSortable, _
                      (Mode = WIC.Windows.Common.FormModeTypeEnum.Read OrElse Me.Package.Question.QuestionType = "SA" OrElse Me.Package.Question.QuestionType = "T/F"), _
                      100, DataGridViewContentAlignment.MiddleCenter)

                .Columns(ColEditAnswerText).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                .StyleColumn(ColAnswerActive, HeaderAnswerActive, _
                             DataGridViewContentAlignment.MiddleCenter, 60, _
                             Integer.MinValue, Nothing, False, _
                             True, DataGridViewColumnSortMode.NotSortable, (Mode = Windows.Common.FormModeTypeEnum.Read), _
                             32767, DataGridViewContentAlignment.MiddleCenter)

                ' In the format string, the second section drops the minus sign and the empty
                ' third section blanks zero. For example, 42 shows "42", -5 shows "5" and 0 shows
                ' nothing.
                .StyleColumn(ColAnswerID, HeaderAnswerID, _
                             DataGridViewContentAlignment.MiddleRight, 60, _
                             Integer.MinValue, "#########0;#########0;", Nothing, _
                             True, DataGridViewColumnSortMode.NotSortable, _
                             True, 32767, DataGridViewContentAlignment.MiddleCenter)

            End If

            ' Runs on every call, so Active, Answer and ID are always shown first in that order,
            ' even after columns are added from the business types.
            .SetColumnOrder(ColAnswerActive, ColEditAnswerText, ColAnswerID)
        End With
    End Sub

    ''' <summary>
    '''     Determines if an record has been added or changed.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Function HasChanges() As Boolean
        ' Read mode can never save, so it reports no changes and Previous or OK just close.
        If (Me.Mode = Windows.Common.FormModeTypeEnum.Read) Then
            Return False
        End If

        ' Check if the question name or text has changed
        Dim NewInterviewNameID As Integer = Me.Package.AddQuestionName(WIC.Common.Utilities.CleanString(Me.Question.txtName.Text))
        If (Me.Package.Question.InterviewNameID <> NewInterviewNameID) Then
            Return True
        End If
        Dim NewInterviewTextID As Integer = Me.Package.AddQuestionText(WIC.Common.Utilities.CleanString(Me.Question.txtQuestion.Text))
        If (Me.Package.Question.InterviewTextID <> NewInterviewTextID) Then
            Return True
        End If
        ' For SA questions the combo is never loaded, so it has no items and the answer type is
        ' not compared.
        If (Me.cboAnswerType.Items.Count > 0) Then
            ' A selected index of -1 gives an empty string, and concatenating with String.Empty
            ' turns a Nothing value into "". This means a stored empty answer type and no
            ' selection compare equal.
            Dim NewAnswerType As String = String.Empty & If(Me.cboAnswerType.SelectedIndex >= 0, Me.cboAnswerType.SelectedValue, String.Empty)
            If (NewAnswerType <> String.Empty & (Me.Package.Question.AnswerType)) Then
                Return True
            End If
        End If

        ' Stored answers are read again from the package rather than taken from the grid. This
        ' gives the baseline that the grid's row count and row values are compared against.
        Dim Answers As WIC.Common.InterviewAnswers = Me.Package.GetAnswers(Me.Package.Agency.InterviewAgencyID, 0, Me.Package.Question.InterviewQuestionID, 0)
        Dim OldAnswersCount As Integer = If(Answers Is Nothing, 0, Answers.Count)
        Dim NewAnswersCount As Integer = Me.Answers.dgvResults.Rows.Count

        ' Check if the number of Answers is different from before.
        If (OldAnswersCount <> NewAnswersCount) Then
            Return True
        End If

        ' Check if there's any Answers's items changed
        Dim Answer As WIC.Common.InterviewAnswer
        Dim NewAnswerText As String
        Dim RiskFactorIDs As String
        Dim NewSortValue As Integer
        Dim NewRequireComment As Boolean
        Dim NewNextInterviewQuestionID As Integer
        Dim NewActive As Boolean
        Dim NewNextAction As String
        For Each Row As DataGridViewRow In Me.Answers.dgvResults.Rows
            ' Looks up the stored answer by the row's ID. Rows whose ID has no stored answer are
            ' skipped by this loop, and the result then depends on the base form's HasChanges.
            Answer = Me.Package.GetAnswer(Me.Package.Agency.InterviewAgencyID, Me.Package.Question.InterviewQuestionID, Row.Cells(ColAnswerID).Value)
            If (Answer IsNot Nothing) Then
                NewAnswerText = Trim(String.Empty & Row.Cells(ColEditAnswerText).Value)
                NewSortValue = Row.Cells(ColAnswerSortValue).Value
                RiskFactorIDs = String.Empty & Row.Cells(ColAnswerRiskFactorIDs).Value
                NewRequireComment = Row.Cells(ColAnswerRequireComment).Value
                NewNextInterviewQuestionID = Row.Cells(ColAnswerNextQuestionID).Value
                NewActive = Row.Cells(ColAnswerActive).Value
                NewNextAction = String.Empty & Row.Cells(ColAnswerNextAction).Value
                ' The trimmed row text is turned into a text ID in the same way as the question
                ' text, so it can be compared against the stored InterviewTextID.
                Dim NewInterviewTextID2 As Integer = Me.Package.AddAnswerText(NewAnswerText)
                If ((Answer.NextInterviewQuestionID <> NewNextInterviewQuestionID) OrElse _
                (Answer.InterviewTextID <> NewInterviewTextID2) OrElse _
                (Answer.RequireComment <> NewRequireComment) OrElse _
                (Answer.Active <> NewActive) OrElse _
                (Answer.NextAction <> NewNextAction) OrElse _
                (Answer.SortValue <> NewSortValue)) Then
                    Return True
                End If

                ' Compares the risk factor string held in the row with the one the package returns
                ' for the same answer. UpdateAnswerOptions writes the edited value into this cell.
                Dim OldRiskFactorIDs As String = String.Empty & Row.Cells(ColAnswerRiskFactorIDs).Value
                Dim NewRiskFactorIDs As String = String.Empty & Me.Package.GetRiskFactorIDs(Me.Package.Agency.InterviewAgencyID, Me.Package.Question.InterviewQuestionID, Row.Cells(ColAnswerID).Value)
                If (OldRiskFactorIDs <> NewRiskFactorIDs) Then
                    Return True
                End If

            End If
        Next

        ' When no question or answer field differs, the decision is left to the base form.
        Return MyBase.HasChanges()
    End Function

    ''' <summary>
    '''     Initialize property names
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub LoadPropertyNames()
        ' Throwaway instances exist only so that the lambdas below can name their properties;
        ' their values are never read.
        Dim Question = New WIC.Common.InterviewQuestion()
        Dim Answer = New WIC.Common.InterviewAnswer()
        Dim RiskFactor = New WIC.Participant.InterviewAgencyRiskFactor()
        Dim Agency = New WIC.Participant.InterviewAgency()

        ' Initializes local instances of the business classes 
        ' so that we can load the column names into memory.

        ' Load column names into memory
        Me.ColQuestionName = WIC.Common.Utilities.GetPropertyName(Function() Question.InterviewNameID)
        Me.ColQuestionText = WIC.Common.Utilities.GetPropertyName(Function() Question.InterviewTextID)
        Me.ColAnswerType = WIC.Common.Utilities.GetPropertyName(Function() Question.AnswerType)

        Me.ColQuestionID = WIC.Common.Utilities.GetPropertyName(Function() Answer.InterviewQuestionID)
        Me.ColAnswerID = WIC.Common.Utilities.GetPropertyName(Function() Answer.InterviewAnswerID)
        Me.ColAnswerSortValue = WIC.Common.Utilities.GetPropertyName(Function() Answer.SortValue)
        Me.ColAnswerActive = WIC.Common.Utilities.GetPropertyName(Function() Answer.Active)
        Me.ColAnswerCreateUserID = WIC.Common.Utilities.GetPropertyName(Function() Answer.CreateUserID)
        ' Named after the risk factor ID property because AddColumns adds the
        ' InterviewAgencyRiskFactor columns. In this form the cell holds the string of risk factor
        ' IDs for each answer row.
        Me.ColAnswerRiskFactorIDs = WIC.Common.Utilities.GetPropertyName(Function() RiskFactor.RiskFactorID)
        Me.ColAnswerRequireComment = WIC.Common.Utilities.GetPropertyName(Function() Answer.RequireComment)
        Me.ColAnswerNextQuestionID = WIC.Common.Utilities.GetPropertyName(Function() Answer.NextInterviewQuestionID)
        Me.ColAnswerCreateDate = WIC.Common.Utilities.GetPropertyName(Function() Answer.CreateDate)
        Me.ColAnswerNextAction = WIC.Common.Utilities.GetPropertyName(Function() Answer.NextAction)

        ' Captions are fixed here rather than derived from the property names.
        Me.HeaderAnswerText = "Answer"
        Me.HeaderAnswerActive = "Active"
        Me.HeaderAnswerID = "ID"

        ' Pre-compute column names
        Me.ColEditQuestionName = String.Empty & EditPrefix & Me.ColQuestionName
        Me.ColEditQuestionText = String.Empty & EditPrefix & Me.ColQuestionText
        Me.ColEditAnswerText = String.Empty & EditPrefix & Me.ColQuestionText

    End Sub

    ''' <summary>
    '''     Populates the data for Interview Answer
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub LoadData()
        ' The order matters. LoadAnswerTypes reads the question type and answer type to set up the
        ' combo, and LoadGridData then builds the answer rows.
        LoadQuestionData()
        LoadAnswerTypes()
        LoadGridData()
    End Sub


    Private Sub LoadAnswerTypes()
        ' The question type decides whether the answer type row is shown, whether the grid is
        ' read-only and whether the combo can be changed.
        Select Case Me.Package.Question.QuestionType

            Case "SA"
                ' For SA the combo is disabled, and the answer type row is not made visible here.
                Me.cboAnswerType.Enabled = False
                Me.Answers.dgvResults.StyleAsReadOnly()

            Case "T/F"
                Me.tlpAnswers.RowVisible(AnswersRowIndex.AnswerType) = True
                Me.Answers.dgvResults.StyleAsReadOnly()
                ' The list of answer types is filtered by question type, and the stored answer
                ' type is then selected.
                WIC.LocalCache.ReferenceDictionary.AnswerType.Load(Me.cboAnswerType, Me.Package.Question.QuestionType)
                WIC.Common.Utilities.SetComboBoxValue(Me.cboAnswerType, Me.Package.Question.AnswerType)

                ' Disable "Answer Type" textboxes that has been in use.
                Me.cboAnswerType.Enabled = (Me.Mode > Common.FormModeTypeEnum.Read AndAlso Me.Package.CanEdit(Me.Package.Question.CreateDate))

            Case Else
                Me.tlpAnswers.RowVisible(AnswersRowIndex.AnswerType) = True
                WIC.LocalCache.ReferenceDictionary.AnswerType.Load(Me.cboAnswerType, Me.Package.Question.QuestionType)
                WIC.Common.Utilities.SetComboBoxValue(Me.cboAnswerType, Me.Package.Question.AnswerType)
                Me.cboAnswerType.Enabled = Me.Mode > Common.FormModeTypeEnum.Read 'don't disable in edit mode so that the answer type can be changed without deleting the question

        End Select

    End Sub

    ''' <summary>
    ''' Description pairs are keyed by property name, and the keys are matched against the names
    ''' resolved in LoadPropertyNames. Keys that match neither name are ignored.
    ''' </summary>
    Private Sub LoadQuestionData()
        Dim Question = Me.Package.GetDescriptions(Me.Package.Question, False, False)
        For Current As Integer = 0 To Question.Count - 1
            Dim KeyValuePair = Question(Current)
            Select Case KeyValuePair.Key
                Case ColQuestionName
                    Me.Question.txtName.Text = WIC.Common.Utilities.DisplayString(KeyValuePair.Value)
                Case ColQuestionText
                    Me.Question.txtQuestion.Text = WIC.Common.Utilities.DisplayString(KeyValuePair.Value)
            End Select
        Next
        ' Name and question text are editable in Create mode, or in Update mode when CanEdit
        ' accepts the question's creation date. In Read and any other mode they are disabled.
        Me.Question.txtName.Enabled = (Me.Mode = Windows.Common.FormModeTypeEnum.Create OrElse _
                                       (Me.Mode = Windows.Common.FormModeTypeEnum.Update AndAlso Me.Package.CanEdit(Me.Package.Question.CreateDate)))  ' disables textbox in editmode if related answers are in use
        Me.Question.txtQuestion.Enabled = Me.Question.txtName.Enabled
    End Sub
    Private Sub LoadGridData()
        ' Loads the stored answers for this agency and question through ObjectTranslator.Copy, and
        ' the loop below adjusts SortValue and branching on these objects.
        Dim Answers As WIC.Common.InterviewAnswers = WIC.Common.ObjectTranslator.Copy(Me.Package.GetAnswers(Me.Package.Agency.InterviewAgencyID, 0, Me.Package.Question.InterviewQuestionID, 0))
        ' With no answers the grid only has its halo cleared, and columns are added later by
        ' UpdateRow or AddNewAnswer.
        If (Answers IsNot Nothing) AndAlso (Answers.Count > 0) Then
            Me.Answers.ClearHalo()

            ' show up the Answer select menu options attach to the selected Answer question
            Me.AddColumns()

            ' After sorting, SortValue is renumbered from 1 by position. For example, stored
            ' values 10, 20, 30 become 1, 2, 3. Delete, move and add also number from 1.
            Answers.Sort(ColAnswerSortValue, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            For Current As Integer = 0 To Answers.Count - 1
                Dim Answer As WIC.Common.InterviewAnswer = Answers(Current)
                Answer.SortValue = Current + 1
                'if the question type is MR, always set NextInterviewQuestionID to 0 and disable branching interface and also sets the value into the column named ColAnswerNextQuestionID
                If (Me.Package.Question.AnswerType = "MR") Then
                    Answer.NextInterviewQuestionID = 0
                End If
                ' Current equals the grid row count at each step, so UpdateRow appends a new row
                ' for every answer.
                Me.UpdateRow(Current, Answer)
                Me.Answers.dgvResults.Rows(Current).Cells(ColAnswerRiskFactorIDs).Value = Me.Package.GetRiskFactorIDs(Me.Package.Agency.InterviewAgencyID, Me.Package.Question.InterviewQuestionID, Answer.InterviewAnswerID)
                ' Answer text is locked in Read mode, or when CanEdit rejects the answer's
                ' creation date.
                Me.Answers.dgvResults.Rows(Current).Cells(ColEditAnswerText).ReadOnly = (Me.Mode = Windows.Common.FormModeTypeEnum.Read OrElse Not Me.Package.CanEdit(Answer.CreateDate))
            Next
            ' Clears the default selection and puts the current cell on the first row, so the grid
            ' buttons start from the top.
            Me.Answers.dgvResults.ClearSelection()
            Me.Answers.dgvResults.MoveToFirstCell()
        Else
            Me.Answers.ClearHalo()
        End If
    End Sub

    ''' <summary>
    ''' Writes an answer into the grid row at RowIndex. An index at or past the end appends a new
    ''' row, and the description pairs then fill the EDIT_ text columns.
    ''' </summary>
    Public Sub UpdateRow(ByVal RowIndex As Integer, ByVal Answer As WIC.Common.InterviewAnswer)
        Try
            ' Display the answers attached with this question
            Dim KeyValuePairs = Me.Package.GetDescriptions(Answer)
            Dim Grid As WIC.Windows.Common.EditableDataGridView
            With Me.Answers.dgvResults
                ' With no rows the columns may not exist yet, so they are built before any cell is
                ' set.
                If (.Rows.Count = 0) Then
                    Me.AddColumns()
                End If
                If (RowIndex < .Rows.Count) Then
                    Grid = Me.Answers.dgvResults
                    Grid.UpdateRow(RowIndex, KeyValuePairs, EditPrefix)
                    ' For an existing row, the description text is written first and the answer's
                    ' own fields after it.
                    Grid.UpdateRow(RowIndex, Answer)
                Else
                    Grid = Me.Answers.dgvResults
                    Grid.AddRow(Answer)
                    Grid.UpdateRow(RowIndex, KeyValuePairs, EditPrefix)
                    ' A new row with no sort value gets its 1-based position. For example, an
                    ' appended row at index 2 receives 3.
                    If (.Rows(RowIndex).Cells(ColAnswerSortValue).Value Is Nothing) Then
                        .Rows(RowIndex).Cells(ColAnswerSortValue).Value = RowIndex + 1
                    End If
                End If
            End With
        Finally
        End Try
    End Sub

#End Region

#Region " Control Methods "

    ''' <summary>
    '''     Perform client-specified logic after the feature type has changed.
    ''' </summary>
    ''' <param name="e">Contains data related to the event.</param>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub OnFeatureTypeChanged(ByVal e As System.EventArgs)
        Try
            ' Base handling runs first, and the feature type is then passed on to both child
            ' controls so their security checks match the form.
            MyBase.OnFeatureTypeChanged(e)

            Me.Question.FeatureType = Me.FeatureType
            Me.Answers.FeatureType = Me.FeatureType

            ' Help topics are set only for these two feature types; for any other feature type the
            ' help topic is left as it is.
            Select Case Me.FeatureType
                Case Wic.Security.FeatureTypeEnum.ManageInterviewAgencyQuestions
                    SetHelpTopic(WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.BPDS, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal), "101400")
                Case Wic.Security.FeatureTypeEnum.ManageInterviewAgencies
                    SetHelpTopic(WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Participant, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal), "402100")
            End Select

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    '''     Initializes the components related to the Form.
    ''' </summary>
    ''' <remarks>
    '''     This is where the code generated by the Windows Form Designer should go.
    ''' </remarks>
    Protected Overrides Sub OnInitialize()

        InitializeComponent()

        ' Designer controls must exist before the base form initialises, because later hooks such
        ' as OnModeChanged set properties on them.
        MyBase.OnInitialize()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Try
            MyBase.OnLoad(e)

            ' Data loading is skipped in the designer, where there is no package to read.
            If (Not WIC.Common.Utilities.DesignMode(Me)) Then

                ' Column names must be resolved before LoadData, because every grid and
                ' description lookup uses them.
                Me.LoadPropertyNames()
                Me.LoadData()

                ' Cancel = Read = Close
                Me.btnCancel.Text = If(Me.Mode = WIC.Windows.Common.FormModeTypeEnum.Read, "Close", "Cancel")
                ' The OK column is hidden in Read mode, leaving only Previous and Close.
                Me.tlpCommandButtons.ColumnVisible(CommandButtonsColumnIndex.OK) = (Me.Mode > WIC.Windows.Common.FormModeTypeEnum.Read)

                Me.Answers.ItemName = Me.HeaderAnswerText
                Me.Answers.SecurityItemName = Me.HeaderAnswerText
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Protected Overrides Sub OnModeChanged(ByVal e As System.EventArgs)
        Try
            MyBase.OnModeChanged(e)
            If (Not WIC.Common.Utilities.DesignMode(Me)) Then

                Me.Question.Mode = Me.Mode
                Me.Answers.Mode = Me.Mode
                ' Previous is hidden only for a new question whose title does not contain "COPY"
                ' in any case. For example, a Create-mode form titled "Copy Question" still shows
                ' Previous, but one titled "New Question" does not.
                Me.btnPrevious.Visible = Not (Me.Mode = WIC.Windows.Common.FormModeTypeEnum.Create AndAlso Not Me.Text.ToString.ToUpper.IndexOf("COPY") >= 0)
                Me.btnOK.Visible = Me.Mode > WIC.Windows.Common.FormModeTypeEnum.Read
                ' Cancel = Read = Close
                Me.btnCancel.Text = If(Me.Mode = WIC.Windows.Common.FormModeTypeEnum.Read, "Close", "Cancel")
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrevious.Click
        Try
            ' Verify runs before any save. If it throws, the catch below leaves the dialog open
            ' with DialogResult None.
            Me.Verify()
            If (Me.HasChanges()) Then
                Me.SaveChanges()
            End If
            Me.PreviousSelected = True
            ' No closes the dialog, and PreviousSelected tells the caller to return to the
            ' previous wizard step.
            Me.DialogResult = System.Windows.Forms.DialogResult.No

        Catch ex As Exception
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub


    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            ' Uses the same Verify, HasChanges and SaveChanges sequence as Previous, so both
            ' buttons store edits before the dialog closes.
            Me.Verify()
            If (Me.HasChanges()) Then
                Me.SaveChanges()
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Only a saved question sets OK (btnOK has no DialogResult of its own); the dialog stays open
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Appends a new active answer at the end of the grid. It exists only in the grid until
    ''' SaveChanges writes it.
    ''' </summary>
    Private Sub AddNewAnswer(Optional ByVal AnswerText As String = Nothing)
        Dim Answer As WIC.Common.InterviewAnswer
        ' Create a new answer
        With Me.Answers
            ' Commits any pending cell edit so the row count and values read below are current.
            .dgvResults.CommitEdit()

            Answer = New WIC.Common.InterviewAnswer()
            Answer.InterviewQuestionID = Me.Package.Question.InterviewQuestionID
            ' The new answer ID comes from the package's sequence for the InterviewAnswer type
            ' name, which keeps it distinct from stored answer IDs.
            Answer.InterviewAnswerID = Me.Package.GetNextValue(GetType(WIC.Common.InterviewAnswer).Name)
            Answer.InterviewTextID = Me.Package.AddAnswerText(AnswerText)
            Answer.Active = True
            ' Places the answer last. For example, with 3 rows the new answer gets SortValue 4.
            Answer.SortValue = .dgvResults.Rows.Count + 1

            Answer.CreateDate = Date.Now
            ' Creation and modification share one timestamp and user. RowWasAddedByUser later
            ' matches CreateUserID against this user ID.
            Answer.CreateUserID = WIC.Common.Utilities.GetModifyUserID
            Answer.ModifyDate = Answer.CreateDate
            Answer.ModifyUserID = Answer.CreateUserID

            Answer.NextAction = "1" 'Modifies value from 0 to 1 to overcome XML Schema Validation

            ' Load the data grid view.

            If (.dgvResults.Rows.Count = 0) Then
                Me.AddColumns()
            End If
            .dgvResults.AddRow(Answer)
            .dgvResults.Rows(Me.Answers.dgvResults.Rows.Count - 1).Cells(Me.ColEditQuestionText).Value = AnswerText
            ' Selects the new row so the user can type the answer straight away.
            .dgvResults.SelectRow(Me.Answers.dgvResults.Rows.Count - 1)
        End With

    End Sub

    ''' <summary>
    ''' Removes the current row from the grid only; the stored answer is deleted later by
    ''' SaveChanges when its ID is missing from the grid.
    ''' </summary>
    Private Sub DeleteAnswer()

        With Me.Answers
            Dim CurrentRow As Integer
            ' Commits pending edits before the current row index is read and the row is removed.
            .dgvResults.CommitEdit()
            ' Delete the current row.
            ' Renumber the for loop so that they remain listed consecutively.
            If (.dgvResults.CurrentCell IsNot Nothing) Then
                CurrentRow = Answers.dgvResults.CurrentCell.RowIndex
                Answers.dgvResults.Rows.RemoveAt(CurrentRow)

                ' The remaining rows are renumbered in order. For example, deleting the second of
                ' four rows leaves sort values 1, 2, 3.
                If (Me.Answers.dgvResults.Rows.Count > 0) Then
                    For Index As Integer = 0 To Me.Answers.dgvResults.Rows.Count - 1
                        .dgvResults.Rows(Index).Cells(ColAnswerSortValue).Value = Index + 1
                    Next
                Else
                    .ClearHalo()
                End If

            End If
        End With

    End Sub
    Private Sub UpdateAnswerOptions()
        Dim Row As DataGridViewRow
        Dim RiskFactorID As String

        ' Does nothing when no row is current.
        Row = Me.Answers.dgvResults.CurrentRow
        If (Row IsNot Nothing) Then
            ' Builds Package.Answer from the current row so that the options dialog, which
            ' receives the same Package, works on this answer.
            Package.Answer = WIC.Common.ObjectTranslator.toBusinessObject(Me.Answers.dgvResults.CurrentRow, GetType(WIC.Common.InterviewAnswer), Nothing)
            ' The answer's text ID is refreshed from the edited cell text, so text changed in the
            ' grid is kept when UpdateRow writes the answer back.
            Package.Answer.InterviewTextID = Package.AddAnswerText(Trim(String.Empty & Row.Cells(ColEditAnswerText).Value))
            ' This uses the answer type currently chosen in the combo, not the stored one, so
            ' switching to MR clears branching before the dialog opens.
            If (Me.cboAnswerType.SelectedIndex >= 0) Then
                If (String.Empty & Me.cboAnswerType.SelectedValue = "MR") Then
                    'if the question type is MR, disable branching interface and also sets the value into the column named ColAnswerNextQuestionID
                    Package.Answer.NextInterviewQuestionID = 0
                End If
            End If
            Using AnswerOptionsForm As New frmInterviewAgencyAnswerOptions()
                ' The icon is cloned so the dialog holds its own copy and disposing the dialog
                ' does not affect this form's icon.
                AnswerOptionsForm.Icon = (CType(Me.Icon.Clone(), System.Drawing.Icon))     'Supply our own icon into the message window.
                AnswerOptionsForm.Text = "Advanced Options"

                AnswerOptionsForm.FeatureType = Me.FeatureType
                AnswerOptionsForm.Mode = Me.Mode
                AnswerOptionsForm.RiskFactorID = String.Empty & Row.Cells(ColAnswerRiskFactorIDs).Value
                AnswerOptionsForm.AnswerType = If(Me.cboAnswerType.SelectedIndex >= 0, String.Empty & Me.cboAnswerType.SelectedValue, String.Empty)
                AnswerOptionsForm.Package = Me.Package
                'Show message
                If (AnswerOptionsForm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                    ' Writes Package.Answer back into the same row index.
                    Me.UpdateRow(Row.Index, Package.Answer)
                    'Update row to mark dirty
                    RiskFactorID = String.Empty & AnswerOptionsForm.RiskFactorID
                    ' Setting the risk factor cell marks the row as edited, and HasChanges and
                    ' SaveChanges read this cell.
                    Row.Cells(ColAnswerRiskFactorIDs).Value = RiskFactorID     'Forces Dirty
                End If
            End Using
            ' Package.Answer is cleared so that later code sharing the package does not see this
            ' answer.
            Package.Answer = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Swaps two rows through the grid's ExchangeRow and renumbers the grid only when it reports
    ''' success.
    ''' </summary>
    Private Sub ExchangeAnswer(ByVal CopyFromRowIndex As Integer, ByVal CopyToRowIndex As Integer)

        With Me.Answers
            .dgvResults.CommitEdit()
            ' MoveUp and MoveDown pass the current index plus or minus one, and ExchangeRow's
            ' result decides whether a swap took place.
            If (.dgvResults.ExchangeRow(CopyFromRowIndex, CopyToRowIndex, True)) Then
                ' After a swap every row is renumbered by position. For example, moving the row at
                ' index 1 up makes it SortValue 1 and the other row 2.
                For Index As Integer = 0 To Me.Answers.dgvResults.Rows.Count - 1
                    Me.Answers.dgvResults.Rows(Index).Cells(ColAnswerSortValue).Value = Index + 1
                Next
            End If
        End With

    End Sub

    ''' <summary>
    ''' The question descriptions and answer type are written first, and the question is then
    ''' reloaded from the package so the answer updates below use its current state.
    ''' </summary>
    Private Sub SaveChanges()

        Me.Package.UpdateQuestionDescriptions(Me.Package.Agency.InterviewAgencyID, Me.Package.Question.InterviewQuestionID, Me.Package.AddQuestionName(WIC.Common.Utilities.CleanString(Me.Question.txtName.Text)), Me.Package.AddQuestionText(WIC.Common.Utilities.CleanString(Me.Question.txtQuestion.Text)), String.Empty & If(Me.cboAnswerType.SelectedIndex >= 0, Me.cboAnswerType.SelectedValue, String.Empty))
        Me.Package.Question = Me.Package.GetQuestion(Me.Package.Agency.InterviewAgencyID, Me.Package.Question.InterviewQuestionID)

        ' Collects stored answer IDs without duplicates, then removes every ID still present in
        ' the grid; what remains are answers the user deleted.
        Dim ExistingAnswerIDs = New List(Of Integer)()
        Dim Answers As WIC.Common.InterviewAnswers = Me.Package.GetAnswers(Me.Package.Agency.InterviewAgencyID, 0, Me.Package.Question.InterviewQuestionID, 0)
        If (Answers IsNot Nothing) Then
            Dim Index As Integer
            Dim Answer As WIC.Common.InterviewAnswer
            For Index = 0 To Answers.Count - 1
                Answer = Answers(Index)
                If Not ExistingAnswerIDs.Contains(Answer.InterviewAnswerID) Then
                    ExistingAnswerIDs.Add(Answer.InterviewAnswerID)
                End If
            Next
        End If

        For Each Row As DataGridViewRow In Me.Answers.dgvResults.Rows
            If (ExistingAnswerIDs.Contains(Row.Cells(ColAnswerID).Value)) Then
                ExistingAnswerIDs.Remove(Row.Cells(ColAnswerID).Value)
            End If
        Next

        ' Deletions run before the updates. For example, stored IDs 5, 6 and 7 with grid rows 5, 7
        ' and 8 delete 6, then update 5, 7 and 8.
        For Each InterviewAnswerID In ExistingAnswerIDs
            Me.Package.DeleteAnswers(Me.Package.Agency.InterviewAgencyID, Me.Package.Question.InterviewQuestionID, 0, InterviewAnswerID)
        Next

        For Each Row As DataGridViewRow In Me.Answers.dgvResults.Rows
            ' Each grid row is turned back into an answer object, and its text ID comes from the
            ' edited text cell rather than from the object.
            Dim Answer As WIC.Common.InterviewAnswer = WIC.Common.ObjectTranslator.toBusinessObject(Row, GetType(WIC.Common.InterviewAnswer), Nothing)
            Me.Package.UpdateAnswer(Me.Package.Agency.InterviewAgencyID, Me.Package.Question.InterviewQuestionID, Answer.InterviewAnswerID, Answer.NextInterviewQuestionID, Me.Package.AddAnswerText(String.Empty & Row.Cells(ColEditAnswerText).Value), Answer.RequireComment, Answer.Active, Answer.NextAction, Answer.SortValue, String.Empty & Row.Cells(ColAnswerRiskFactorIDs).Value)
        Next

    End Sub

    ''' <summary>
    ''' One handler dispatches all of the results control's buttons. Any exception is routed to
    ''' HandleException so the dialog stays open.
    ''' </summary>
    Private Sub Answers_ButtonClick(ByVal sender As Object, ByVal ButtonClicked As WIC.Windows.Common.SearchResultsControl.ButtonClickEnum) Handles Answers.ButtonClick
        Try
            Select Case ButtonClicked
                Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.Add
                    ' New answers start with this placeholder text, which the user is expected to
                    ' overwrite.
                    Me.AddNewAnswer("Type an answer here,")
                Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.Delete
                    Me.DeleteAnswer()
                Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.MoveDown
                    Me.ExchangeAnswer(Me.Answers.dgvResults.CurrentRow.Index, Me.Answers.dgvResults.CurrentRow.Index + 1)
                Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.MoveUp
                    Me.ExchangeAnswer(Me.Answers.dgvResults.CurrentRow.Index, Me.Answers.dgvResults.CurrentRow.Index - 1)
                Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.Advanced
                    Me.UpdateAnswerOptions()
            End Select
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Answers can be added to multiple-choice questions in any mode above Read. For other question
    ''' types they can only be added while the question is being created.
    ''' </summary>
    Private Sub Answers_CanAddRow(ByVal sender As Object, ByRef Value As Boolean) Handles Answers.CanAddRow
        Try
            Select Case Me.Package.Question.QuestionType
                Case "MC"
                    Value = (Me.Mode > Windows.Common.FormModeTypeEnum.Read)
                Case Else
                    Value = Me.Mode = Windows.Common.FormModeTypeEnum.Create
            End Select

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same rule as adding rows: MC questions allow deletion in any mode above Read, and
    ''' other types only in Create mode.
    ''' </summary>
    Private Sub Answers_CanDeleteRow(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean) Handles Answers.CanDeleteRow
        Try
            Select Case Me.Package.Question.QuestionType
                Case "MC"
                    Value = (Me.Mode > Windows.Common.FormModeTypeEnum.Read)
                Case Else
                    Value = Me.Mode = Windows.Common.FormModeTypeEnum.Create
            End Select
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Row editing follows the same question type and mode rule as adding and deleting.
    ''' </summary>
    Private Sub Answers_CanEditRow(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean) Handles Answers.CanEditRow
        Try
            Select Case Me.Package.Question.QuestionType
                Case "MC"
                    Value = (Me.Mode > Windows.Common.FormModeTypeEnum.Read)
                Case Else
                    Value = Me.Mode = Windows.Common.FormModeTypeEnum.Create
            End Select
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Reordering follows the same MC-or-Create rule, so the answer order of other question types
    ''' is fixed after creation.
    ''' </summary>
    Private Sub Answers_CanMoveRowDown(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean) Handles Answers.CanMoveRowDown
        Try
            If (Me.Package.Question.QuestionType = "MC") Then
                Value = (Me.Mode > Windows.Common.FormModeTypeEnum.Read)
            Else
                Value = (Me.Mode = Windows.Common.FormModeTypeEnum.Create)
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub Answers_CanMoveRowUp(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean) Handles Answers.CanMoveRowUp
        Try
            If (Me.Package.Question.QuestionType = "MC") Then
                Value = (Me.Mode > Windows.Common.FormModeTypeEnum.Read)
            Else
                Value = (Me.Mode = Windows.Common.FormModeTypeEnum.Create)
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Exceptions raised inside the results control are shown through the form's own exception
    ''' handling.
    ''' </summary>
    Private Sub Answers_ExceptionOccured(ByVal sender As Object, ByVal ex As System.Exception) Handles Answers.ExceptionOccured
        Me.HandleException(ex, Me.Text)
    End Sub

    ''' <summary>
    ''' Asks the participant service whether the agency's answer in this row is already in use,
    ''' keyed by the agency's status, age category, breastfeeding amount, question ID and the row's
    ''' answer ID.
    ''' </summary>
    Private Sub Answers_RecordInUse(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean) Handles Answers.RecordInUse
        Try
            ' Commits any pending edit so the row's answer ID cell is current before the service
            ' call.
            Answers.dgvResults.CommitEdit()
            Value = WIC.ServiceAgents.Instance.ParticipantServicesAgent.CheckInterviewAgencyRecordInUse(Me.Package.Agency.AgencyID, Me.Package.Agency.WICStatus, Me.Package.Agency.AgeCategoryID, Me.Package.Agency.AmountBreastfeeding, Package.Question.InterviewQuestionID, Answers.dgvResults.Rows(RowIndex).Cells(ColAnswerID).Value)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub Answers_RowWasAddedByUser(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean) Handles Answers.RowWasAddedByUser
        Try
            ' A row counts as added by the user when its CreateUserID matches the current user ID,
            ' which AddNewAnswer stamps on new rows.
            Value = (Answers.dgvResults.Rows(RowIndex).Cells(ColAnswerCreateUserID).Value = WIC.Common.Utilities.GetModifyUserID)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cboAnswerType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAnswerType.SelectedIndexChanged
        Try
            ' Runs only for a real selection whose value is a string, so the handler ignores
            ' changes with no selection or a non-string value.
            If (Me.cboAnswerType.SelectedIndex >= 0 AndAlso TypeOf Me.cboAnswerType.SelectedValue Is String) Then
                Dim answerType As String = String.Empty & Me.cboAnswerType.SelectedValue
                Select Case answerType
                    Case "MR"
                        'if the question type is MR, disable answer branching interface, and also set 0 into the column named ColAnswerNextQuestionID
                        For Each row As DataGridViewRow In Me.Answers.dgvResults.Rows
                            row.Cells(ColAnswerNextQuestionID).Value = 0
                            row.Cells(Me.ColAnswerNextAction).Value = "1"
                        Next
                    Case "T/F"
                        'if the question type is T/F, specify values into first two rows and disable the first two forms on the answer side
                        If (Me.Answers.dgvResults.Rows.Count = 2) Then
                            Dim IsTrue As Boolean = False
                            Dim IsFalse As Boolean = False
                            For Each rowData As DataGridViewRow In Me.Answers.dgvResults.Rows
                                Dim answerText As String = String.Empty & rowData.Cells(ColEditAnswerText).Value
                                IsTrue = IsTrue OrElse answerText.ToUpper() = "TRUE"
                                IsFalse = IsFalse OrElse answerText.ToUpper() = "FALSE"
                            Next
                            ' Rows are overwritten unless both words are already present in any
                            ' case. For example, "false" and "TRUE" are kept, while "Yes" and "No"
                            ' become "True" and "False".
                            If Not IsTrue OrElse Not IsFalse Then
                                Me.Answers.dgvResults.Rows(0).Cells(ColEditAnswerText).Value = "True"
                                Me.Answers.dgvResults.Rows(1).Cells(ColEditAnswerText).Value = "False"
                            End If
                        End If
                    Case "Y/N"
                        'if the question type is Y/N, specify values into first two rows and disable the first two forms on the answer side
                        If (Me.Answers.dgvResults.Rows.Count = 2) Then
                            Dim IsYes As Boolean = False
                            Dim IsNo As Boolean = False
                            For Each rowData As DataGridViewRow In Me.Answers.dgvResults.Rows
                                Dim answerText As String = String.Empty & rowData.Cells(ColEditAnswerText).Value
                                IsYes = IsYes OrElse answerText.ToUpper() = "YES"
                                IsNo = IsNo OrElse answerText.ToUpper() = "NO"
                            Next
                            ' Row 0 gets "Yes" and row 1 gets "No" unless both words are already
                            ' present, compared without regard to case.
                            If Not IsYes OrElse Not IsNo Then
                                Me.Answers.dgvResults.Rows(0).Cells(ColEditAnswerText).Value = "Yes"
                                Me.Answers.dgvResults.Rows(1).Cells(ColEditAnswerText).Value = "No"
                            End If
                        End If
                End Select
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
