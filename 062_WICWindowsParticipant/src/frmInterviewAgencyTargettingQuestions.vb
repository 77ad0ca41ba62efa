' Shows the targeting questions linked to the package's current question in a grid and lets the
' user change each one's active and inactive dates. OnLoad fills the column-name fields
' (LoadPropertyNames) before anything touches the grid. It then builds the grid through LoadData,
' LoadGridData and AddColumns. The OK button commits the edit and runs Verify, which can reach
' OnVerifyControls and its date rules. It then asks HasChanges and, if dates differ from the
' stored questions, writes them back through SaveData. Every grid method looks rows up by the ID
' column, so the ID values must stay in the grid for save and change detection to work.
Option Strict On
Option Explicit On 

Imports System.Linq.Expressions
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Windows.Common.FormModeTypeEnum
Imports WIC.Security.FeatureTypeEnum
Imports WIC.Windows.Common
Imports WIC.Participant
Imports WIC.Common.HelpIntegration
Imports WIC.Common.HelpIntegration.MainExecutableEnum
Imports WIC.Common.HelpIntegration.MainExecutableModeEnum

Public Class frmInterviewAgencyTargettingQuestions
    Inherits BaseForm
    Implements IInterviewAgencyPackage

#Region " Private Members "
    ''' <summary>
    ''' Backing field for Package; the getter creates an empty package on first read when none has
    ''' been assigned.
    ''' </summary>
    Private mPackage As InterviewAgencyPackage
    ''' <summary>
    ''' Joined to a question property's column name to form the description column that UpdateRow
    ''' fills; the same prefix is passed to UpdateRow so the two names match.
    ''' </summary>
    Private Const EditPrefix As String = "Edit_"
    ''' <summary>
    ''' Column names are Nothing until LoadPropertyNames runs, so no grid method may run before
    ''' OnLoad has called it.
    ''' </summary>
    Private ColEffectiveDate As String
    Private ColEndDate As String
    Private ColQuestionName As String
    Private ColQuestionText As String
    Private ColQuestionID As String
    Private ColQuestionSortValue As String
    Private ColEditQuestionName As String
    Private ColEditQuestionText As String
    ''' <summary>
    ''' Header texts are also passed as arguments into the verification messages, so renaming a
    ''' header changes those messages too.
    ''' </summary>
    Private HeaderEffectiveDate As String
    Private HeaderEndDate As String
    Private HeaderQuestionType As String
    Private HeaderQuestionName As String
    Private HeaderQuestionText As String
    Private HeaderQuestionID As String
#End Region

#Region " Public Properties "
    Public Property Package() As InterviewAgencyPackage Implements IInterviewAgencyPackage.Package
        Get
            If mPackage Is Nothing Then
                mPackage = New InterviewAgencyPackage
            End If

            Return mPackage
        End Get

        Set(ByVal value As InterviewAgencyPackage)
            mPackage = value
        End Set
    End Property
#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Builds columns only when the grid has none; LoadGridData clears the columns first, so each
    ''' load rebuilds them with the current Mode.
    ''' </summary>
    Private Sub AddColumns()
        If dgvResults.Columns.Count = 0 Then

            If Mode = FormModeTypeEnum.View Then
                dgvResults.StyleAsReadOnly()
            End If

            With dgvResults
                .AddTextBoxColumn(ColEffectiveDate, GetType(System.DateTime), Nothing)
                .AddTextBoxColumn(ColEndDate, GetType(System.DateTime), Nothing)
                ' The ID column styled below is not added explicitly, so it must come from this
                ' type-based call.
                .AddColumns(GetType(InterviewQuestion))
                .AddColumn(ColEditQuestionName, GetType(String))
                .AddColumn(ColEditQuestionText, GetType(String))

                'Variable Columns
                .StyleColumn(ColEditQuestionName, HeaderQuestionName, DataGridViewContentAlignment.MiddleLeft, 150, Integer.MinValue, Nothing, Nothing, True, DataGridViewColumnSortMode.NotSortable, True, 32767, DataGridViewContentAlignment.MiddleCenter)
                .StyleColumn(ColEditQuestionText, HeaderQuestionText, DataGridViewContentAlignment.MiddleLeft, 150, Integer.MinValue, Nothing, Nothing, True, DataGridViewColumnSortMode.NotSortable, True, 32767, DataGridViewContentAlignment.MiddleCenter)
                ' Fill lets the text column take whatever width the fixed-width columns leave.
                .Columns(ColEditQuestionText).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                'Fixed Columns
                .StyleColumn(ColEffectiveDate, HeaderEffectiveDate, DataGridViewContentAlignment.MiddleCenter, 80, Integer.MinValue, "MM/dd/yyyy", DateTime.MinValue, True, DataGridViewColumnSortMode.NotSortable, Mode = FormModeTypeEnum.View, 32767, DataGridViewContentAlignment.MiddleCenter)
                .StyleColumn(ColEndDate, HeaderEndDate, DataGridViewContentAlignment.MiddleCenter, 80, Integer.MinValue, "MM/dd/yyyy", DateTime.MinValue, True, DataGridViewColumnSortMode.NotSortable, Mode = FormModeTypeEnum.View, 32767, DataGridViewContentAlignment.MiddleCenter)
                .StyleColumn(ColQuestionID, HeaderQuestionID, DataGridViewContentAlignment.MiddleRight, 60, Integer.MinValue, "#########0;#########0;", Nothing, True, DataGridViewColumnSortMode.NotSortable, True, 32767, DataGridViewContentAlignment.MiddleCenter)

                .SetColumnOrder(New String() {ColEditQuestionName, ColEditQuestionText, ColEffectiveDate, ColEndDate, ColQuestionID})

            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns True as soon as any row's dates differ from the stored question; otherwise the base
    ''' class decides.
    ''' </summary>
    Protected Overrides Function HasChanges() As Boolean
        'View Mode does not allow changes
        If Mode = FormModeTypeEnum.View Then
            Return False
        End If

        For Each dgvRow As DataGridViewRow In dgvResults.Rows
            Dim targettingQuestion As InterviewQuestion
            ' A row whose ID matches no stored question is skipped here and in SaveData.
            targettingQuestion = Package.GetQuestion(Package.Agency.InterviewAgencyID, CInt(dgvRow.Cells(ColQuestionID).Value))

            If Not targettingQuestion Is Nothing Then
                ' CDate of an empty cell gives DateTime.MinValue, so a cleared date compares as
                ' MinValue. For example, clearing a stored end date counts as a change.
                Dim efDate As DateTime = CDate(dgvRow.Cells(ColEffectiveDate).Value)
                Dim endDate As DateTime = CDate(dgvRow.Cells(ColEndDate).Value)
                If (targettingQuestion.EffectiveDate <> efDate OrElse targettingQuestion.EndDate <> endDate) Then
                    Return True
                End If
            End If
        Next
        Return MyBase.HasChanges()
    End Function

    Private Sub LoadGridData()
        ' Rows and then columns are cleared so the Count = 0 guard in AddColumns lets the columns
        ' be rebuilt.
        ClearDataGridView(dgvResults)
        dgvResults.Columns.Clear()

        'First, get the targetting questions for the current question
        Dim questions As InterviewQuestions = Package.GetTargettingQuestions(Package.Agency.InterviewAgencyID, CInt(Package.Question.InterviewQuestionID))

        ' With no targeting questions the grid keeps no columns and no rows, so HasChanges,
        ' SaveData and OnVerifyControls find nothing to loop over.
        If Not questions Is Nothing AndAlso questions.Count > 0 Then
            AddColumns()

            For i As Integer = 0 To questions.Count - 1
                Dim question As InterviewQuestion
                question = questions.Item(i)
                Dim questionDescriptions As KeyValuePairCollection
                ' UpdateRow addresses row i, which matches question i only because the grid was
                ' emptied and AddRow appends in order.
                questionDescriptions = Package.GetDescriptions(question, True, False)
                With dgvResults
                    .AddRow(question)
                    .UpdateRow(i, questionDescriptions, EditPrefix)
                End With
            Next

        End If

    End Sub

    ''' <summary>
    ''' Sends the grid dates of every row whose question is found, whether or not that row changed.
    ''' </summary>
    Private Sub SaveData()
        For Each dgvRow As DataGridViewRow In dgvResults.Rows
            Dim targettingQuestion As InterviewQuestion
            targettingQuestion = Package.GetQuestion(Package.Agency.InterviewAgencyID, CInt(dgvRow.Cells(ColQuestionID).Value))

            If Not targettingQuestion Is Nothing Then
                Package.UpdateQuestionDates(Package.Agency.InterviewAgencyID, _
                                           CInt(dgvRow.Cells(ColQuestionID).Value), _
                                           CDate(dgvRow.Cells(ColEffectiveDate).Value), _
                                           CDate(dgvRow.Cells(ColEndDate).Value))
            End If
        Next
    End Sub
#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Column names come from the question's properties through lambdas, so they follow the
    ''' property names; the temporary instances serve only those lambdas.
    ''' </summary>
    Public Sub LoadPropertyNames()
        Dim tempAgency As New InterviewAgency
        Dim tempQuestion As New InterviewQuestion
        ColEffectiveDate = GetPropertyName(Function() tempQuestion.EffectiveDate)
        ColEndDate = GetPropertyName(Function() tempQuestion.EndDate)
        ColQuestionName = GetPropertyName(Function() tempQuestion.InterviewNameID)
        ColQuestionText = GetPropertyName(Function() tempQuestion.InterviewTextID)
        ColQuestionID = GetPropertyName(Function() tempQuestion.InterviewQuestionID)
        ColQuestionSortValue = GetPropertyName(Function() tempQuestion.SortValue)

        'Setup Header Texts
        HeaderEffectiveDate = "Active Date"
        HeaderEndDate = "Inactive Date"
        HeaderQuestionName = "Name"
        HeaderQuestionText = "Text"
        HeaderQuestionID = "ID"

        ' Derived after ColQuestionName and ColQuestionText are set, so this order must be kept.
        ColEditQuestionName = EditPrefix & ColQuestionName
        ColEditQuestionText = EditPrefix & ColQuestionText
    End Sub

    ''' <summary>
    ''' Fills the grid, then shows the current question's own date range in the two labels.
    ''' </summary>
    Private Sub LoadData()
        LoadGridData()
        Package.Question.LoadDateRange(lblEffectiveDateValue, lblEndDateValue)
    End Sub

#End Region

#Region " Overridden Methods "
    ' A constructor of its own: without one the designer mark has the compiler call InitializeComponent again after
    ' OnInitialize, and the second set of controls (the one loaded and handled) lay behind the first.
    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub OnInitialize()
        InitializeComponent()
        MyBase.OnInitialize()
    End Sub

    ''' <summary>
    ''' Picks the help topic by feature type; any other feature type leaves the topic as the base
    ''' class set it, and errors go to HandleException instead of propagating.
    ''' </summary>
    Protected Overrides Sub OnFeatureTypeChanged(ByVal e As System.EventArgs)
        Try
            MyBase.OnFeatureTypeChanged(e)

            Select Case FeatureType
                Case (WIC.Security.FeatureTypeEnum.AgencyInterviewQuestions)
                    SetHelpTopic(GetHelpPath(MainExecutableEnum.Interviews, MainExecutableModeEnum.Normal), "101600")
                Case (WIC.Security.FeatureTypeEnum.AgencyInterviewTarget)
                    SetHelpTopic(GetHelpPath(MainExecutableEnum.WIC, MainExecutableModeEnum.Normal), "402300")
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Try
            MyBase.OnLoad(e)
            ' Stops in the designer so no package or grid code runs there.
            If WIC.Common.Utilities.DesignMode(Me) = True Then Return

            ' Must precede LoadData, which needs the column names.
            LoadPropertyNames()

            LoadData()

            ' OK is shown only for modes that sort above View in the enum.
            btnOK.Visible = Mode > FormModeTypeEnum.View
            btnCancel.Text = If(Mode = FormModeTypeEnum.View, "Close", "Cancel")
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Pushes a cell still being edited into its value, so a date typed but not yet left is
            ' verified and saved.
            dgvResults.CommitEdit()
            Me.Verify()  'Only perform weak edits before quitting

            If Me.HasChanges Then
                SaveData()
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
            ' Only a saved grid sets OK (btnOK has no DialogResult of its own), so the dialog stays open
            ' after an error.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End Try
    End Sub

    ''' <summary>
    ''' Sends grid conversion errors, such as text that is not a date, to the common handler.
    ''' </summary>
    Private Sub dgvResults_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvResults.DataError
        HandleException(e.Exception, Me.Text)
    End Sub

    ''' <summary>
    ''' Marks rows whose end date is not after their effective date as fatal, and counts valid rows
    ''' that fall outside the current question's range for a warning only.
    ''' </summary>
    Protected Overrides Sub OnVerifyControls(ByVal BrokenRules As DRALENIA.BPDS.Rules)

        Dim invalidCount As Integer = 0
        Dim outOfBoundsCount As Integer = 0

        dgvResults.ClearHalo()

        For Each dgvRow As DataGridViewRow In dgvResults.Rows
            'Clear Existing Errors
            dgvRow.Cells(ColEffectiveDate).ErrorText = ""
            dgvRow.Cells(ColEndDate).ErrorText = ""

            ' Time is removed so the comparison below works on whole days.
            Dim effectiveDate As DateTime = CDate(dgvRow.Cells(ColEffectiveDate).Value)
            'Set time portion to zero
            effectiveDate = effectiveDate.Subtract(effectiveDate.TimeOfDay)

            Dim endDate As DateTime = CDate(dgvRow.Cells(ColEndDate).Value)
            'Set time portion to zero
            endDate = endDate.Subtract(endDate.TimeOfDay)

            ' A blank end means open ended. For example, a row with a set effective date and a
            ' blank end becomes MaxValue and passes; a blank effective date is MinValue and so is
            ' before any end.
            If endDate = DateTime.MinValue Then
                endDate = DateTime.MaxValue
            End If

            ' Equal days are invalid too: an effective and end date on the same day gives endDate
            ' = effectiveDate here.
            If endDate <= effectiveDate Then
                invalidCount += 1
                dgvRow.Cells(ColEffectiveDate).ErrorText = "!"
                dgvRow.Cells(ColEndDate).ErrorText = "!"

            Else
                ' Checked only for rows that passed the order test, so a row is never counted both
                ' ways.
                If Package.TargetOutOfBounds(effectiveDate, endDate, Package.Question.EffectiveDate, Package.Question.EndDate) Then
                    outOfBoundsCount += 1
                End If
            End If
        Next

        ' One fatal rule is added per column, with the two headers swapped between the messages.
        If invalidCount > 0 Then
            dgvResults.MoveToFirstErrorCell()
            BrokenRules.Add(Rule.LevelTypeEnum.Fatal, ResourceManager.GetString(10611D, New String() {HeaderEffectiveDate, HeaderEndDate}), "", "")
            BrokenRules.Add(Rule.LevelTypeEnum.Fatal, ResourceManager.GetString(10614D, New String() {HeaderEndDate, HeaderEffectiveDate}), "", "")
        End If

        ' The base class runs after the grid rules are added, so they sit alongside its own rules.
        MyBase.OnVerifyControls(BrokenRules)

        'Give warning if active date is outside of the targetting question start and end date
        If outOfBoundsCount > 0 Then
            Dim msg As String = "The current question is inactive or is scheduled to become inactive before a targeting question."
            MsgBox(msg, MsgBoxStyle.Information, Me.Text)
        End If

    End Sub


#End Region
End Class
