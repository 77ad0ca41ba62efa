' A maintenance form for an agency's state or local nutrition assessment questions. It loads one
' agency's interview package from the participant service and lists every question in a read-only
' grid. The search fields narrow that list, and the user can view, add, copy, edit, delete and
' reorder questions. Every change is made to the in-memory InterviewAgencyPackage. Snapshots (edit
' points) are saved to the service as work proceeds, and OK runs VerifyQuestions before
' SaveChanges commits the package. The FeatureType set on the form selects the interview type, the
' help topic and the wording used throughout.
Imports System.ComponentModel
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Windows.Common
Public Class frmInterviewAgencyQuestions
    Inherits WIC.Windows.Common.BaseForm
    Implements IInterviewAgencyPackage


#Region " Constructors "

    ''' <summary>
    ''' Setting AgencyID here goes through the AgencyID property, which writes into Package. Package
    ''' creates an empty InterviewAgencyPackage on first access, so the ID exists before LoadData
    ''' fetches the real package.
    ''' </summary>
    Public Sub New(ByVal FormTitle As String, _
                   ByVal FeatureType As FeatureTypeEnum, _
                   ByVal AccessVerb As AccessVerb, _
                   ByVal AgencyID As String)
        MyBase.New(FormTitle, FeatureType, AccessVerb)
        Me.AgencyID = AgencyID
    End Sub

#End Region


#Region " Methods - Protected Methods "

    ''' <summary>
    ''' InitializeComponent runs before the base initialization, so SearchFields, SearchResults and
    ''' the buttons exist before any base logic touches the form.
    ''' </summary>
    Protected Overrides Sub OnInitialize()
        InitializeComponent()
        MyBase.OnInitialize()
    End Sub

#End Region


#Region " Messages "

    ''' <summary>
    ''' The singular forms become the wizard's title suffix and the grid's item name. The plural
    ''' forms, lowercased, become the security item names of the search and results controls.
    ''' </summary>
    Private Class Messages


        Public Const StateNutritionQuestion As String = "State Nutrition Assessment Question"
        Public Const LocalNutritionQuestion As String = "Local Nutrition Assessment Question"
        Public Const StateNutritionQuestions As String = "State Nutrition Assessment Questions"
        Public Const LocalNutritionQuestions As String = "Local Nutrition Assessment Questions"

    End Class

#End Region


#Region " Declarations "

    Public Enum RowIndexEnum As Integer

        SearchFields
        SearchGrid

    End Enum

    ''' <summary>
    ''' Set to True the first time OK is clicked. After that, every delete, search and wizard save
    ''' re-marks problem rows through VerifyQuestions(False).
    ''' </summary>
    Private mHighlightRows As Boolean
    ''' <summary>
    ''' True once a delete, exchange or wizard save alters Package, and cleared only by SaveChanges.
    ''' HasChanges uses it to decide whether a cancel prompt is needed.
    ''' </summary>
    Private mHasChanges As Boolean
    ''' <summary>
    ''' Row exchanges only change Package in memory, so this flag records that a snapshot is still
    ''' due. SaveEditPoint clears it.
    ''' </summary>
    Private mHasMoves As Boolean
    Private mLastEditPoint As InterviewAgencyEditPoint
    ''' <summary>
    ''' Backing field for Package. It is created lazily on first access and replaced wholesale by
    ''' LoadData and by a confirmed wizard.
    ''' </summary>
    Private mPackage As InterviewAgencyPackage

    ''' <summary>
    ''' Prefix for the grid columns that hold display descriptions rather than raw IDs. For example,
    ''' a property name "QuestionType" gets a description column "Edit_QuestionType".
    ''' </summary>
    Private Const EditPrefix As String = "Edit_"
    ''' <summary>
    ''' Heights for the first row of tlpQuestions. The taller one leaves room for the second
    ''' breastfeeding-amount field in the search panel.
    ''' </summary>
    Private Const BFAmount1Height As Integer = 175
    Private Const BFAmount2Height As Integer = 205


    ''' <summary>
    ''' Grid column names, filled by LoadPropertyNames from real property names. They must match the
    ''' columns that AddColumns creates from the InterviewAgency and InterviewQuestion types.
    ''' </summary>
    Private ColInterviewAgencyID As String
    Private ColInterviewID As String
    Private ColEffectiveDate As String
    Private ColEndDate As String
    Private ColWicCategory As String
    Private ColAgeCategory As String
    Private ColBreastfeedingAmount1 As String

    Private ColQuestionType As String
    Private ColQuestionName As String
    Private ColQuestionText As String
    Private ColQuestionID As String
    Private ColQuestionSortValue As String

    Private ColEditQuestionType As String
    Private ColEditQuestionName As String
    Private ColEditQuestionText As String

    Private ColQuestionCreateDate As String

    ''' <summary>
    ''' Column header captions, copied from the search-field labels so the grid and the filters use
    ''' the same wording.
    ''' </summary>
    Private HeaderEffectiveDate As String
    Private HeaderEndDate As String
    Private HeaderWicCategory As String
    Private HeaderAgeCategory As String
    Private HeaderBreastfeedingAmount1 As String
    Private HeaderQuestionType As String
    Private HeaderQuestionName As String
    Private HeaderQuestionText As String
    Private HeaderQuestionID As String


    ''' <summary>
    ''' The last applied search filters. They persist between searches, so Search(False) reruns the
    ''' previous filter set, and ClearSearchFields resets them all.
    ''' </summary>
    Private pWicStatusIDs As String
    Private pAgeCategoryIDs As String
    Private pBreastfeedingAmountIDs As String
    Private pQuestionTypes As String
    ''' <summary>
    ''' These dates are reset to Nothing, which in Visual Basic is Date.MinValue. That value is what
    ''' Package.Search receives when no date filter is set.
    ''' </summary>
    Private pQuestionEffectiveBefore As Date
    Private pQuestionEffectiveAfter As Date
    Private pQuestionEndsBefore As Date
    Private pQuestionEndsAfter As Date
    Private pQuestionIDs As String
    Private pQuestionName As String
    Private pQuestionText As String

#End Region


#Region " Events - Form "

    ''' <summary>
    ''' Skipped in the designer, where no service is available. Column names must be loaded before
    ''' LoadData, because AddColumns and Search look up columns by those names.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Try
            MyBase.OnLoad(e)
            If Not WIC.Common.Utilities.DesignMode(Me) Then
                LoadPropertyNames()
                LoadData()
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' The names come from lambdas over sample objects rather than string literals. Renaming a
    ''' property therefore changes the column key the grid is addressed by.
    ''' </summary>
    Public Sub LoadPropertyNames()
        Dim agency As InterviewAgency = New InterviewAgency
        Dim question As InterviewQuestion = New InterviewQuestion

        ColInterviewAgencyID = WIC.Common.Utilities.GetPropertyName(Function() agency.InterviewAgencyID)
        ColInterviewID = WIC.Common.Utilities.GetPropertyName(Function() agency.InterviewID)
        ColEffectiveDate = WIC.Common.Utilities.GetPropertyName(Function() question.EffectiveDate)
        ColEndDate = WIC.Common.Utilities.GetPropertyName(Function() question.EndDate)
        ColWicCategory = WIC.Common.Utilities.GetPropertyName(Function() agency.WICStatus)
        ColAgeCategory = WIC.Common.Utilities.GetPropertyName(Function() agency.AgeCategoryID)
        ColBreastfeedingAmount1 = WIC.Common.Utilities.GetPropertyName(Function() agency.AmountBreastfeeding)
        ColQuestionType = WIC.Common.Utilities.GetPropertyName(Function() question.QuestionType)
        ColQuestionName = WIC.Common.Utilities.GetPropertyName(Function() question.InterviewNameID)
        ColQuestionText = WIC.Common.Utilities.GetPropertyName(Function() question.InterviewTextID)
        ColQuestionID = WIC.Common.Utilities.GetPropertyName(Function() question.InterviewQuestionID)
        ColQuestionSortValue = WIC.Common.Utilities.GetPropertyName(Function() question.SortValue)
        ColQuestionCreateDate = WIC.Common.Utilities.GetPropertyName(Function() question.CreateDate)

        With SearchFields
            HeaderEffectiveDate = .ctlEffectiveDate.Text
            HeaderEndDate = .ctlEndDate.Text
            HeaderWicCategory = .lblWICCategory.Text
            HeaderAgeCategory = .lblAgeCategory.Text
            HeaderBreastfeedingAmount1 = .lblBreastfeedingAmount1.Text
            HeaderQuestionType = .lblQuestionType.Text
            HeaderQuestionName = .lblName.Text
            HeaderQuestionText = .lblQuestion.Text
            HeaderQuestionID = .lblQuestionID.Text
        End With

        ' These names are built last, because they depend on the ColQuestion* names set just
        ' above.
        ColEditQuestionType = EditPrefix & ColQuestionType
        ColEditQuestionName = EditPrefix & ColQuestionName
        ColEditQuestionText = EditPrefix & ColQuestionText
    End Sub

    ''' <summary>
    ''' Pushes the feature type down to both child controls, then sets their item names and the help
    ''' topic. Any feature type other than the two nutrition question types throws, and the Catch
    ''' reports the error instead of letting it escape.
    ''' </summary>
    Protected Overrides Sub OnFeatureTypeChanged(ByVal e As EventArgs)
        Try
            MyBase.OnFeatureTypeChanged(e)
            SearchFields.FeatureType = FeatureType
            SearchResults.FeatureType = FeatureType

            Select Case FeatureType
                Case FeatureTypeEnum.LocalNutritionAssessmentQuestions
                    SearchFields.SecurityItemName = Messages.LocalNutritionQuestions.ToLower
                    SearchResults.ItemName = Messages.LocalNutritionQuestion.ToLower
                    SearchResults.SecurityItemName = Messages.LocalNutritionQuestions.ToLower
                    Me.SetHelpTopic(HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.BreastfeedingLEA, HelpIntegration.MainExecutableModeEnum.None), "101200")
                Case FeatureTypeEnum.StateNutritionAssessmentQuestions
                    SearchFields.SecurityItemName = Messages.StateNutritionQuestions.ToLower
                    SearchResults.ItemName = Messages.StateNutritionQuestion.ToLower
                    SearchResults.SecurityItemName = Messages.StateNutritionQuestions.ToLower
                    Me.SetHelpTopic(HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.LPA, HelpIntegration.MainExecutableModeEnum.None), "401700")
                Case Else
                    Throw New NotSupportedException("Invalid FeatureType.")
            End Select
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' The enum ordering is relied on: any mode above ViewOnly counts as editable. That shows OK
    ''' and labels the other button Cancel instead of Close.
    ''' </summary>
    Protected Overrides Sub OnModeChanged(ByVal e As EventArgs)
        Try
            MyBase.OnModeChanged(e)
            If Not WIC.Common.Utilities.DesignMode(Me) Then
                SearchFields.Mode = Mode
                SearchResults.Mode = Mode

                btnOK.Visible = (Mode > FormModeTypeEnum.ViewOnly)
                btnCancel.Text = CStr(If(Mode = FormModeTypeEnum.ViewOnly, "Close", "Cancel"))
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Discards this user's stored snapshot for the agency and interview type. ShowDialog calls it
    ''' when the dialog returns No.
    ''' </summary>
    Private Sub DeleteEditPoint()
        ServiceAgents.Instance.ParticipantServicesAgent.DeleteInterviewAgencyPackageEditPoint(AgencyID, InterviewType, WIC.Common.Utilities.GetModifyUserID)
    End Sub

    ''' <summary>
    ''' Sends the whole current Package to the service as a snapshot under the staff member's name.
    ''' Because the full package is sent, any pending row moves are captured, which is why mHasMoves
    ''' is reset here.
    ''' </summary>
    Private Sub SaveEditPoint()
        ServiceAgents.Instance.ParticipantServicesAgent.SaveInterviewAgencyPackageEditPoint(AgencyID, InterviewType, CurrentStaffMember.Identity.Name, Nothing, Package)
        mHasMoves = False
    End Sub

    ''' <summary>
    ''' Commits Package to the service. Only mHasChanges is cleared, so mHasMoves still reflects
    ''' whether a snapshot is due.
    ''' </summary>
    Private Sub SaveChanges()
        ServiceAgents.Instance.ParticipantServicesAgent.SaveInterviewAgencyPackage(Package, WIC.Common.Utilities.GetModifyUserID)
        mHasChanges = False
    End Sub

#End Region


#Region " Events - Search Results "

    ''' <summary>
    ''' Answers the results control's in-use query for one row. The row's InterviewAgencyID finds
    ''' the agency in Package, and the service is asked with that agency's keys plus the row's
    ''' question ID. If no agency matches, Value keeps whatever the caller passed in.
    ''' </summary>
    Private Sub SearchResults_RecordInUse(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean) Handles SearchResults.RecordInUse
        Try
            With SearchResults.dgvResults
                ' Commits any pending cell edit first, so the cell values read below are current.
                .CommitEdit()
                Dim agency As InterviewAgency = Package.GetAgency(CInt(.Rows(RowIndex).Cells(ColInterviewAgencyID).Value))
                If agency IsNot Nothing Then
                    Value = ServiceAgents.Instance.ParticipantServicesAgent.CheckInterviewAgencyRecordInUse(agency.AgencyID, agency.WICStatus, agency.AgeCategoryID, agency.AmountBreastfeeding, CInt(.Rows(RowIndex).Cells(ColQuestionID).Value), 0)
                End If
            End With
        Catch ex As Exception
            HandleException(ex, Text)

        End Try
    End Sub

    ''' <summary>
    ''' Removes the question from Package first and then from the grid. Only if both succeed does it
    ''' snapshot, flag changes and reload with the stored filters, keeping the selection near
    ''' RowIndex. No no-results message is raised, because ApplyCurrentUserFilters is False.
    ''' </summary>
    Private Sub DeleteQuestion(ByVal RowIndex As Integer)
        With SearchResults.dgvResults
            .CommitEdit()
            Dim InterviewAgencyID As Integer = CInt(.Rows(RowIndex).Cells(ColInterviewAgencyID).Value)
            Dim QuestionID As Integer = CInt(.Rows(RowIndex).Cells(ColQuestionID).Value)
            Dim Question As InterviewQuestion = Package.GetQuestion(InterviewAgencyID, QuestionID)

            If Package.DeleteQuestion(InterviewAgencyID, QuestionID) AndAlso .DeleteRow(RowIndex) Then
                SaveEditPoint()
                mHasChanges = True
                Search(False, RowIndex)
                If mHighlightRows Then
                    VerifyQuestions(False)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Swaps two adjacent questions of the same agency. CanMoveRowUp and CanMoveRowDown only allow
    ''' a move between rows that share an InterviewAgencyID, so the ID is read from the source row
    ''' alone.
    ''' </summary>
    Private Sub ExchangeQuestion(ByVal CopyFromRowIndex As Integer, ByVal CopyToRowIndex As Integer)
        With SearchResults.dgvResults
            Dim QuestionID1 As Integer
            Dim QuestionID2 As Integer
            Dim InterviewAgencyID As Integer

            .CommitEdit()
            InterviewAgencyID = CInt(.Rows(CopyFromRowIndex).Cells(ColInterviewAgencyID).Value)
            QuestionID1 = CInt(.Rows(CopyFromRowIndex).Cells(ColQuestionID).Value)
            QuestionID2 = CInt(.Rows(CopyToRowIndex).Cells(ColQuestionID).Value)

            If Package.ExchangeQuestion(InterviewAgencyID, QuestionID1, QuestionID2) _
                AndAlso .ExchangeRow(CopyFromRowIndex, CopyToRowIndex, True) Then

                mHasChanges = True
                mHasMoves = True
                ' The sort-value cells of the two rows are swapped after the exchange. If
                ' ExchangeRow moved whole rows, each grid position keeps its ascending sort value;
                ' for example, positions holding 30 and 40 still read 30 then 40.
                Dim value As Object = .Rows(CopyToRowIndex).Cells(ColQuestionSortValue).Value
                .Rows(CopyToRowIndex).Cells(ColQuestionSortValue).Value = .Rows(CopyFromRowIndex).Cells(ColQuestionSortValue).Value
                .Rows(CopyFromRowIndex).Cells(ColQuestionSortValue).Value = value
            End If
        End With
    End Sub

    ''' <summary>
    ''' View-only forms never prompt. Otherwise a prompt is needed if this form recorded a package
    ''' change or the base form reports changes of its own.
    ''' </summary>
    Protected Overrides Function HasChanges() As Boolean
        'Determine whether cancel prompt is displayed.
        If Mode = FormModeTypeEnum.ViewOnly OrElse _
            (Not mHasChanges AndAlso Not MyBase.HasChanges()) Then
            Return False

        Else
            Return True

        End If
    End Function

#End Region


#Region " Methods - Private Methods  "

    ''' <summary>
    ''' Reads the package of the agency's interviews of this type and fills the grid when the form
    ''' opens: every question of the package, with no search filters and no no-results message.
    ''' </summary>
    Private Sub LoadData()
        ' Assigning Package below replaces the object that the AgencyID property reads. The ID is
        ' therefore held in a local and written back into the new package, along with the
        ' interview type.
        Dim lAgencyID As String = AgencyID
        Package = ServiceAgents.Instance.ParticipantServicesAgent.GetInterviewAgencyPackageData(pAgencyIDs:=lAgencyID, pInterviewTypes:=InterviewType)
        Package.AgencyID = lAgencyID
        Package.InterviewType = InterviewType
        ' Gives the package a delegate back to the service, so that it can obtain new database
        ' values when records are added.
        Package.GetNextDataBaseValue = AddressOf ServiceAgents.Instance.ParticipantServicesAgent.GetNextInterviewAgencyValue
        AddColumns()
        ' The initial fill uses no user filters and suppresses the no-results message, so an
        ' agency with no questions simply opens an empty grid.
        Search(False, 0, False)
    End Sub

    ''' <summary>
    ''' Builds the grid columns only when the grid has none. Search clears the columns before every
    ''' run, so this call rebuilds them, and a second call within the same search does nothing.
    ''' </summary>
    Private Sub AddColumns()

        With SearchResults.dgvResults
            If .Columns.Count = 0 Then
                .StyleAsReadOnly()

                .AddColumns(GetType(InterviewAgency))
                .AddColumns(GetType(InterviewQuestion))
                .AddColumn(ColEditQuestionType, GetType(String))
                .AddColumn(ColEditQuestionName, GetType(String))
                .AddColumn(ColEditQuestionText, GetType(String))

                ' The argument pattern follows StyleColumn's signature: header, alignment, width,
                ' format, null value, visibility, sort mode and header alignment. No column is
                ' user-sortable, because the order shown is the question sort order.
                .StyleColumn(ColEffectiveDate, HeaderEffectiveDate, DataGridViewContentAlignment.MiddleCenter, 80, Integer.MinValue, "MM/dd/yyyy", Date.MinValue, True, DataGridViewColumnSortMode.NotSortable, False, 32767, DataGridViewContentAlignment.MiddleCenter)
                .StyleColumn(ColEndDate, HeaderEndDate, DataGridViewContentAlignment.MiddleCenter, 80, Integer.MinValue, "MM/dd/yyyy", Date.MinValue, True, DataGridViewColumnSortMode.NotSortable, False, 32767, DataGridViewContentAlignment.MiddleCenter)
                .StyleColumn(ColWicCategory, HeaderWicCategory, DataGridViewContentAlignment.MiddleLeft, 100, Integer.MinValue, Nothing, Nothing, True, DataGridViewColumnSortMode.NotSortable, False, 32767, DataGridViewContentAlignment.MiddleCenter)
                .StyleColumn(ColAgeCategory, HeaderAgeCategory, DataGridViewContentAlignment.MiddleLeft, 125, Integer.MinValue, Nothing, Nothing, True, DataGridViewColumnSortMode.NotSortable, False, 32767, DataGridViewContentAlignment.MiddleCenter)
                .StyleColumn(ColBreastfeedingAmount1, HeaderBreastfeedingAmount1, DataGridViewContentAlignment.MiddleLeft, 125, Integer.MinValue, Nothing, Nothing, True, DataGridViewColumnSortMode.NotSortable, False, 32767, DataGridViewContentAlignment.MiddleCenter)
                .StyleColumn(ColEditQuestionType, HeaderQuestionType, DataGridViewContentAlignment.MiddleLeft, 100, Integer.MinValue, Nothing, Nothing, True, DataGridViewColumnSortMode.NotSortable, False, 32767, DataGridViewContentAlignment.MiddleCenter)
                .StyleColumn(ColEditQuestionName, HeaderQuestionName, DataGridViewContentAlignment.MiddleLeft, 100, Integer.MinValue, Nothing, Nothing, True, DataGridViewColumnSortMode.NotSortable, False, 32767, DataGridViewContentAlignment.MiddleCenter)
                .StyleColumn(ColEditQuestionText, HeaderQuestionText, DataGridViewContentAlignment.MiddleLeft, 100, Integer.MinValue, Nothing, Nothing, True, DataGridViewColumnSortMode.NotSortable, False, 32767, DataGridViewContentAlignment.MiddleCenter)
                ' Fill lets the question text take up the spare width. Search's Finally resets it
                ' to None once the grid is filled, and the resize handlers switch it back
                ' temporarily.
                .Columns(ColEditQuestionText).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                ' In .NET custom formats the sections are positive;negative;zero. Here a negative
                ' ID shows without its minus sign and zero shows blank, so -12 and 12 both display
                ' as 12.
                .StyleColumn(ColQuestionID, HeaderQuestionID, DataGridViewContentAlignment.MiddleRight, 60, Integer.MinValue, "#########0;#########0;", Nothing, True, DataGridViewColumnSortMode.NotSortable, False, 32767, DataGridViewContentAlignment.MiddleCenter)

                ' Sets the visible column order. Columns created from the two types but not styled
                ' here keep the settings AddColumns gave them.
                .SetColumnOrder( _
                    ColEffectiveDate, _
                    ColEndDate, _
                    ColWicCategory, _
                    ColAgeCategory, _
                    ColBreastfeedingAmount1, _
                    ColEditQuestionType, _
                    ColEditQuestionName, _
                    ColEditQuestionText, _
                    ColQuestionID)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Filters Package in memory, not on the service, and rebuilds the grid from the result. When
    ''' ApplyCurrentUserFilters is False, the filter fields from the previous run are reused
    ''' unchanged. RowIndex is the row selected after the fill.
    ''' </summary>
    Private Sub Search(Optional ByVal ApplyCurrentUserFilters As Boolean = True, Optional ByVal RowIndex As Integer = 0, Optional ByVal bCheckNoResults As Boolean = True)

        Me.ClearHalo()
        SearchResults.ClearHalo()
        ' The grid is always emptied first. If the search finds nothing, the grid is left without
        ' columns, because AddColumns runs only on the found branch.
        SearchResults.dgvResults.Columns.Clear()

        If ApplyCurrentUserFilters Then
            With SearchFields
                ' A combo with no selection (SelectedIndex -1) sends Nothing, which leaves that
                ' filter out.
                pWicStatusIDs = CStr(If(.cboWICStatus.SelectedIndex >= 0, .cboWICStatus.SelectedValue, Nothing))
                pAgeCategoryIDs = CStr(If(.cboAgeCategory.SelectedIndex >= 0, .cboAgeCategory.SelectedValue, Nothing))
                pBreastfeedingAmountIDs = CStr(If(.cboBreastfeedingAmount1.SelectedIndex >= 0, .cboBreastfeedingAmount1.SelectedValue, Nothing))
                pQuestionTypes = WIC.Common.Utilities.GetSelectedValues(.lstQuestionType)

                pQuestionEffectiveBefore = .ctlEffectiveDate.BeforeDate
                pQuestionEffectiveAfter = .ctlEffectiveDate.AfterDate
                pQuestionEndsBefore = .ctlEndDate.BeforeDate
                pQuestionEndsAfter = .ctlEndDate.AfterDate

                pQuestionIDs = .txtQuestionID.Text.Trim
                pQuestionName = .txtName.Text.Trim
                pQuestionText = .txtQuestion.Text.Trim
            End With

            ' The grid shows negative IDs without a sign, so a typed numeric ID is also searched
            ' as its negation. For example, "12" becomes "12,-12" and matches a row whose stored
            ' ID is 12 or -12. Non-numeric text, such as a list, is passed as typed.
            If Not String.IsNullOrEmpty(pQuestionIDs) AndAlso IsNumeric(pQuestionIDs) Then
                pQuestionIDs &= ",-" & pQuestionIDs
            End If
        End If

        'Perform search.
        Dim searchResult As InterviewAgencyPackage = Package.Search( _
            Nothing, _
            Nothing, _
            pWicStatusIDs, _
            pAgeCategoryIDs, _
            pBreastfeedingAmountIDs, _
            Nothing, _
            pQuestionIDs, _
            pQuestionTypes, _
            pQuestionName, _
            pQuestionText, _
            pQuestionEffectiveBefore, _
            pQuestionEffectiveAfter, _
            pQuestionEndsBefore, _
            pQuestionEndsAfter, _
            Nothing, _
            Nothing, _
            Nothing, _
            TriState.UseDefault)

        ' A grid is built only if the search yields at least one agency and at least one question.
        ' Otherwise control falls through to the no-results check.
        If searchResult IsNot Nothing AndAlso searchResult.Agencies.Count > 0 _
            AndAlso searchResult.Questions.Count > 0 Then
            ' At least one record was found.

            Try
                ' Painting and layout are suspended while rows are added. The Finally resumes them
                ' on every path, including the early Return and a rethrown exception.
                SearchResults.dgvResults.SuspendLayout()
                SearchResults.dgvResults.SuspendPaint()
                AddColumns()

                'Populate grid.
                Dim agency As InterviewAgency
                For Each agency In searchResult.Agencies
                    ' Each agency's descriptions are merged with its interview's descriptions
                    ' once. Every question row of that agency then starts from this shared list.
                    Dim agencyDescriptions As KeyValuePairCollection = searchResult.GetDescriptions(agency)
                    agencyDescriptions.AddRange(searchResult.GetDescriptions(searchResult.GetInterview(agency)))

                    Dim questions As InterviewQuestions = searchResult.GetQuestions(agency.InterviewID)
                    ' Questions are sorted by sort value, so grid order within each agency matches
                    ' the package order used by the move buttons.
                    questions.Sort(ColQuestionSortValue, SortDirection.Ascending)
                    Dim question As InterviewQuestion
                    For Each question In questions
                        Dim descriptions As New KeyValuePairCollection
                        descriptions.AddRange(agencyDescriptions)
                        descriptions.AddRange(searchResult.GetDescriptions(question, False, False))

                        ' A question gets a row only if the second entry of its merged description
                        ' list is non-empty. Other questions are left out of the grid even though
                        ' they matched the search.
                        If descriptions(1).Value <> "" Then
                            ' A row must be added and updated.
                            SearchResults.dgvResults.AddRow(agency)
                            SearchResults.dgvResults.UpdateRow( _
                                SearchResults.dgvResults.Rows.Count - 1, _
                                question)
                            ' This third update writes the descriptions into the Edit_ columns.
                            ' The raw ID columns hold the agency and question values from the two
                            ' previous calls.
                            SearchResults.dgvResults.UpdateRow( _
                                SearchResults.dgvResults.Rows.Count - 1, _
                                descriptions, _
                                EditPrefix)
                        End If

                    Next question
                Next agency
                SearchResults.dgvResults.SelectRow(RowIndex)
                Return

            Catch ex As Exception
                ' On failure the partly filled grid is cleared before the exception is rethrown to
                ' the caller's handler.
                WIC.Common.Utilities.ClearDataGridView(SearchResults.dgvResults)
                Throw
            Finally
                SearchResults.dgvResults.ResumePaint()
                SearchResults.dgvResults.ResumeLayout()

                ' Once the grid is filled, the Fill sizing is dropped. The column keeps its width
                ' until the next resize.
                If SearchResults.dgvResults.Columns.Contains(ColEditQuestionText) Then
                    SearchResults.dgvResults.Columns(ColEditQuestionText).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                End If

            End Try

        End If

        ' Only a user-driven search with bCheckNoResults True reaches the standard no-results
        ' message. Reloads after edits, deletes and verification pass False for one of these
        ' flags.
        If ApplyCurrentUserFilters Then
            If bCheckNoResults Then
                ' N = record(s) not found.
                ResourceManager.ThrowStandardMessage(10641)
            End If
        End If

    End Sub

#End Region


#Region " Events - Search Fields "

    ''' <summary>
    ''' Clear resets the stored filters and the halos. Search applies the current filter controls,
    ''' then re-marks problem rows if OK has already been tried.
    ''' </summary>
    Private Sub SearchFields_ButtonClick(ByVal sender As Object, ByVal ButtonClicked As ctlInterviewAgencyQuestionSearch.ButtonEnum) Handles SearchFields.ButtonClick
        Try
            Me.Cursor = Cursors.WaitCursor
            Select Case ButtonClicked
                Case ctlInterviewAgencyQuestionSearch.ButtonEnum.Clear
                    ClearSearchFields()
                    SearchResults.ClearHalo()

                Case ctlInterviewAgencyQuestionSearch.ButtonEnum.Search
                    Search()
                    If mHighlightRows Then
                        VerifyQuestions(False)
                    End If

            End Select

        Catch ex As Exception
            HandleException(ex, Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Only the stored filter values and this form's halo are reset. The next Search(False) then
    ''' returns every question.
    ''' </summary>
    Protected Sub ClearSearchFields()
        Me.ClearHalo()
        pWicStatusIDs = Nothing
        pAgeCategoryIDs = Nothing
        pBreastfeedingAmountIDs = Nothing
        pQuestionTypes = Nothing
        pQuestionEffectiveBefore = Nothing
        pQuestionEffectiveAfter = Nothing
        pQuestionEndsBefore = Nothing
        pQuestionEndsAfter = Nothing
        pQuestionIDs = Nothing
        pQuestionName = Nothing
        pQuestionText = Nothing
    End Sub

    Private Sub SearchFields_ExceptionOccured(ByVal sender As Object, ByVal ex As Exception) Handles SearchFields.ExceptionOccured
        HandleException(ex, Text)
    End Sub

#End Region


#Region " Events - Search Results "

    ''' <summary>
    ''' Deletion is allowed for every row; the in-use check is made separately through RecordInUse.
    ''' </summary>
    Private Sub SearchResults_CanDeleteRow(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean) Handles SearchResults.CanDeleteRow
        Try
            Value = True

        Catch ex As Exception
            HandleException(ex, Text)

        End Try
    End Sub

    ''' <summary>
    ''' A row can move down only if a next row exists and has the same InterviewAgencyID. On the
    ''' last row, Value is left as the caller set it.
    ''' </summary>
    Private Sub SearchResults_CanMoveRowDown(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean) Handles SearchResults.CanMoveRowDown
        Try
            If RowIndex + 1 < SearchResults.dgvResults.Rows.Count Then
                With SearchResults.dgvResults.Rows
                    Value = (.Item(RowIndex).Cells(ColInterviewAgencyID).Value = .Item(RowIndex + 1).Cells(ColInterviewAgencyID).Value)
                End With
            End If

        Catch ex As Exception
            HandleException(ex, Text)

        End Try
    End Sub

    ''' <summary>
    ''' The mirror of CanMoveRowDown. A row can move up only if a previous row exists and belongs to
    ''' the same agency.
    ''' </summary>
    Private Sub SearchResults_CanMoveRowUp(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean) Handles SearchResults.CanMoveRowUp
        Try
            If RowIndex - 1 >= 0 Then
                With SearchResults.dgvResults.Rows
                    Value = (.Item(RowIndex).Cells(ColInterviewAgencyID).Value = .Item(RowIndex - 1).Cells(ColInterviewAgencyID).Value)
                End With
            End If

        Catch ex As Exception
            HandleException(ex, Text)

        End Try
    End Sub

    Private Sub SearchResults_ExceptionOccured(ByVal sender As Object, ByVal ex As Exception) Handles SearchResults.ExceptionOccured
        HandleException(ex, Text)
    End Sub

    ''' <summary>
    ''' Move up and move down swap the current row with its neighbour. View, Add, Edit and Copy open
    ''' the question wizard, and Delete removes the current row.
    ''' </summary>
    Private Sub SearchResults_ButtonClick(ByVal sender As Object, ByVal ButtonClicked As WIC.Windows.Common.SearchResultsControl.ButtonClickEnum) Handles SearchResults.ButtonClick
        Try
            Select Case ButtonClicked
                Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.MoveUp
                    ExchangeQuestion(SearchResults.dgvResults.CurrentCell.RowIndex, SearchResults.dgvResults.CurrentCell.RowIndex - 1)

                Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.MoveDown
                    ExchangeQuestion(SearchResults.dgvResults.CurrentCell.RowIndex, SearchResults.dgvResults.CurrentCell.RowIndex + 1)

                Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.View, _
                    WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.Add, _
                    WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.Edit, _
                    WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.Copy
                    ModifyQuestion(ButtonClicked)

                Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.Delete
                    DeleteQuestion(SearchResults.dgvResults.CurrentCell.RowIndex)

            End Select

        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

#End Region


#Region " Events - Command Buttons "


    ''' <summary>
    ''' A result of No discards the stored snapshot. Any other result leaves the snapshot on the
    ''' service.
    ''' </summary>
    Public Overrides Function ShowDialog() As System.Windows.Forms.DialogResult
        Dim Result As System.Windows.Forms.DialogResult = MyBase.ShowDialog

        If Result = System.Windows.Forms.DialogResult.No Then
            DeleteEditPoint()
        End If

        Return Result

    End Function


    ''' <summary>
    ''' Opens InterviewAgencyQuestionWizard on a package prepared for the chosen action. The agency
    ''' and question IDs come from the current row, or stay 0 when there is none. If the wizard
    ''' returns OK in an editable mode, its package replaces Package, a snapshot is saved and the
    ''' grid is reloaded.
    ''' </summary>
    Private Sub ModifyQuestion(ByVal ButtonClicked As WIC.Windows.Common.SearchResultsControl.ButtonClickEnum)

        Dim FormTitle As String = String.Empty
        Dim Mode As FormModeTypeEnum = FormModeTypeEnum.ViewOnly
        Dim intAgencyID As Integer = 0
        Dim intIAID As Integer = 0
        Dim intQuestionID As Integer = 0

        Dim currentRow As DataGridViewRow = SearchResults.dgvResults.CurrentRow
        If currentRow IsNot Nothing Then
            intAgencyID = CInt(currentRow.Cells(ColInterviewAgencyID).Value)
            intQuestionID = CInt(currentRow.Cells(ColQuestionID).Value)
        End If

        Dim Clone As InterviewAgencyPackage = Nothing
        Select Case ButtonClicked
            Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.View
                FormTitle = WIC.Security.SecurityUtilities.GetAccessVerbString(WIC.Security.AccessVerb.View)
                Mode = FormModeTypeEnum.ViewOnly
                ' View passes the form's own package rather than a copy. Nothing is taken back
                ' afterwards, because view-only mode skips the OK branch.
                Clone = Package
                Clone.Agency = Clone.GetAgency(intAgencyID)
                Clone.Question = Clone.GetQuestion(intAgencyID, intQuestionID)

            Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.Copy
                FormTitle = WIC.Security.SecurityUtilities.GetAccessVerbString(WIC.Security.AccessVerb.Copy)
                Mode = FormModeTypeEnum.Add
                ' Copy, Add and Edit give the wizard a copy, so cancelling the wizard leaves
                ' Package as it was.
                Clone = Package.Copy
                Clone.Agency = Clone.GetAgency(intAgencyID)

                'Create a new question record.
                Clone.Question = Clone.CopyQuestion(intAgencyID, intQuestionID)

            Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.Add
                FormTitle = WIC.Security.SecurityUtilities.GetAccessVerbString(WIC.Security.AccessVerb.Add)
                Mode = FormModeTypeEnum.Add
                ' Add sets no agency; only the question's effective date is preset to today.
                Clone = Package.Copy

                'Create a copy of the record.
                Clone.Question.EffectiveDate = Date.Today

            Case WIC.Windows.Common.SearchResultsControl.ButtonClickEnum.Edit
                FormTitle = WIC.Security.SecurityUtilities.GetAccessVerbString(WIC.Security.AccessVerb.Edit)
                Mode = FormModeTypeEnum.Edit
                Clone = Package.Copy

                'Don't create a new question record.
                Clone.Agency = Clone.GetAgency(intAgencyID)

                Clone.Question = Clone.GetQuestion(intAgencyID, intQuestionID)

        End Select

        ' The action verb gets the question wording for the current feature type appended. Trim
        ' removes the leading space when the verb is empty.
        Select Case FeatureType
            Case FeatureTypeEnum.StateNutritionAssessmentQuestions
                FormTitle = Trim(FormTitle & " " & Messages.StateNutritionQuestion)
            Case FeatureTypeEnum.LocalNutritionAssessmentQuestions
                FormTitle = Trim(FormTitle & " " & Messages.LocalNutritionQuestion)
        End Select


        ' Only pending moves need a snapshot here. Deletes and earlier wizard saves have already
        ' saved one.
        If Mode > FormModeTypeEnum.ViewOnly AndAlso mHasMoves Then
            'Create a snapshot before calling the drill-down form to ensure
            'that any changes that the form makes are logged as uncommitted
            'changes in the audit trail.
            SaveEditPoint()

        End If

        ' The wizard gets its own copy of the form icon and is disposed when the Using block ends.
        Using frmDetail As New InterviewAgencyQuestionWizard
            frmDetail.Icon = CType(Icon.Clone, Icon)
            frmDetail.Text = FormTitle
            frmDetail.FeatureType = FeatureType
            frmDetail.Mode = Mode
            frmDetail.Package = Clone

            If frmDetail.ShowDialog() = System.Windows.Forms.DialogResult.OK _
                AndAlso Mode > FormModeTypeEnum.ViewOnly Then

                Package = frmDetail.Package
                SaveEditPoint()
                mHasChanges = True
                ' The reload re-reads the filter controls and suppresses the no-results message.
                ' The edited question may not match those filters.
                Search(True, 0, False)
                If mHighlightRows Then
                    VerifyQuestions(False)
                End If

                'Locate the row in the grid.
                If SearchResults.dgvResults.Rows.Count > 0 Then
                    Dim rowIndex As Integer = SearchResults.dgvResults.CurrentCell.RowIndex
                    Dim currentAgencyID As Integer = 0
                    Dim currentQuestionID As Integer = 0
                    If rowIndex > -1 Then
                        currentAgencyID = CInt(SearchResults.dgvResults.CurrentRow.Cells(ColInterviewAgencyID).Value)
                        currentQuestionID = CInt(SearchResults.dgvResults.CurrentRow.Cells(ColQuestionID).Value)
                    End If
                    Dim RowFound As Boolean = False
                    ' First looks for the row of the question the wizard left current in the
                    ' returned package. If that row is absent, for example because it was filtered
                    ' out, it falls back to the row that was current after the reload.
                    For Each row As DataGridViewRow In SearchResults.dgvResults.Rows
                        If row.Cells(ColInterviewAgencyID).Value = Package.Agency.InterviewAgencyID _
                            And row.Cells(ColQuestionID).Value = Package.Question.InterviewQuestionID Then
                            SearchResults.dgvResults.SelectRow(row.Index)
                            RowFound = True
                            Exit For
                        End If
                    Next
                    If Not RowFound AndAlso rowIndex > -1 Then
                        For Each row As DataGridViewRow In SearchResults.dgvResults.Rows
                            If row.Cells(ColInterviewAgencyID).Value = currentAgencyID _
                                And row.Cells(ColQuestionID).Value = currentQuestionID Then
                                SearchResults.dgvResults.SelectRow(row.Index)
                                Exit For
                            End If
                        Next
                    End If
                End If

            End If

        End Using
    End Sub

    ''' <summary>
    ''' Only verified questions set OK, which closes the form; btnOK has no DialogResult of its own (Mono
    ''' closed the form as the button set it, before VerifyQuestions or the Catch set None). The snapshot
    ''' is saved before the package is committed. With no changes, the form closes with OK and nothing is saved.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            'Allow rows to highlight.
            SearchResults.dgvResults.SuspendLayout()
            SearchResults.dgvResults.SuspendPaint()
            ' From this point on, later deletes, searches and wizard saves also re-mark problem
            ' rows.
            mHighlightRows = True
            Dim verified As Boolean = VerifyQuestions()
            ' A snapshot precedes the commit. A verified package with no changes is closed with OK
            ' without any service call.
            If verified AndAlso HasChanges() Then
                SaveEditPoint()
                SaveChanges()
            End If
            If verified Then DialogResult = DialogResult.OK

        Catch ex As Exception
            DialogResult = DialogResult.None
            HandleException(ex, Text)

        Finally
            SearchResults.dgvResults.ResumePaint()
            SearchResults.dgvResults.ResumeLayout()

        End Try
    End Sub


    ''' <summary>
    ''' Asks Package to collect questions whose jumps go backward in sort order or to questions that
    ''' become inactive earlier. With bReloadGrid False, it only marks the matching visible rows and
    ''' always returns True.
    ''' </summary>
    Private Function VerifyQuestions(Optional ByVal bReloadGrid As Boolean = True) As Boolean

        Dim BackwardQuestions As New InterviewQuestions
        Dim InactiveQuestions As New InterviewQuestions

        Package.VerifyQuestions(BackwardQuestions, InactiveQuestions)

        If BackwardQuestions.Count > 0 OrElse InactiveQuestions.Count > 0 Then
            ' The filters are cleared and the whole package reloaded, so every flagged question
            ' has a row to mark.
            If bReloadGrid Then
                ClearSearchFields()
                Search(False)
            End If
            HighlightQuestions(BackwardQuestions)
            HighlightQuestions(InactiveQuestions)
            If bReloadGrid Then
                SearchResults.dgvResults.MoveToFirstErrorRow()

                ' Each message is prepended in turn. With both problems present, the text reads:
                ' the backward-jump line, then the inactive line, then "Do you want to continue?".
                Dim msg As String = "Do you want to continue?"
                If InactiveQuestions.Count > 0 Then
                    If msg.Length > 0 Then
                        msg = vbCrLf & msg
                    End If
                    msg = "At least one question includes a jump to a question that will become inactive before it does." & msg
                End If

                If BackwardQuestions.Count > 0 Then
                    If msg.Length > 0 Then
                        msg = vbCrLf & msg
                    End If
                    msg = "At least one question includes a jump to a question prior to it in the sort order." & msg
                End If

                ' Any answer other than Yes keeps the form open and makes btnOK_Click skip saving.
                Select Case AskQuestion(msg, Text)
                    Case DialogResult.Yes
                        'Do nothing.

                    Case Else
                        DialogResult = DialogResult.None
                        Return False
                End Select
            End If
        End If

        Return True

    End Function


    ''' <summary>
    ''' Marks the first grid row that matches each question's interview ID and question ID with
    ''' error text "!". Nothing entries are skipped, and questions with no row leave the grid
    ''' unchanged.
    ''' </summary>
    Private Sub HighlightQuestions(ByVal Questions As InterviewQuestions)

        For index As Integer = 0 To Questions.Count - 1
            Dim Question As InterviewQuestion = Questions(index)
            If Question Is Nothing Then Continue For

            For Each Row As DataGridViewRow In SearchResults.dgvResults.Rows

                ' The values are compared as Object with =, which uses late-bound value comparison
                ' rather than reference identity.
                If Row.Cells(ColInterviewID).Value = Question.InterviewID AndAlso _
                    Row.Cells(ColQuestionID).Value = Question.InterviewQuestionID Then
                    Row.ErrorText = "!"
                    Exit For

                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Fill is turned on while the form is resized, so the question text column tracks the new
    ''' width. OnResizeEnd turns it off again.
    ''' </summary>
    Protected Overrides Sub OnResizeBegin(e As EventArgs)
        Try
            If SearchResults.dgvResults.Columns.Contains(ColEditQuestionText) Then
                SearchResults.dgvResults.Columns(ColEditQuestionText).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If
            MyBase.OnResizeBegin(e)
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    Protected Overrides Sub OnResizeEnd(e As EventArgs)
        Try
            If SearchResults.dgvResults.Columns.Contains(ColEditQuestionText) Then
                SearchResults.dgvResults.Columns(ColEditQuestionText).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            End If
            MyBase.OnResizeEnd(e)
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

#End Region


#Region " Properties "

    ''' <summary>
    ''' Stored only inside Package and not in a field of its own. Replacing Package changes the
    ''' value returned here.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Bindable(False)> _
    Private Property AgencyID() As String
        Get
            Return Package.AgencyID
        End Get
        Set(ByVal value As String)
            Package.AgencyID = value
        End Set
    End Property

    ''' <summary>
    ''' Maps the feature type to the interview type code sent to the service. Any other feature type
    ''' gives Nothing.
    ''' </summary>
    <Bindable(False)> _
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Private ReadOnly Property InterviewType() As String
        Get
            Select Case FeatureType
                Case FeatureTypeEnum.StateNutritionAssessmentQuestions
                    Return "SNA"
                Case FeatureTypeEnum.LocalNutritionAssessmentQuestions
                    Return "LNA"
                Case Else
                    Return Nothing
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Never returns Nothing: reading it first creates an empty package if none exists. Because the
    ''' setter accepts any value, later reads can still return a package assigned from outside.
    ''' </summary>
    Public Property Package() As InterviewAgencyPackage Implements IInterviewAgencyPackage.Package
        Get
            If mPackage Is Nothing Then _
                mPackage = New InterviewAgencyPackage
            Return mPackage
        End Get
        Set(ByVal value As InterviewAgencyPackage)
            mPackage = value
        End Set
    End Property


    ''' <summary>
    ''' Shows or hides the second breastfeeding-amount field and resizes the first row of
    ''' tlpQuestions to match. Layout is suspended during the change and resumed in Finally.
    ''' </summary>
    <DefaultValue(False)> _
    <Bindable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ShowBreastfeedingAmount2() As Boolean
        Get
            Return SearchFields.ShowBreastfeedingAmount2
        End Get
        Set(ByVal Value As Boolean)
            Try
                SuspendLayout()
                SearchFields.ShowBreastfeedingAmount2 = Value
                If Not Value Then
                    tlpQuestions.RowStyles(0).Height = BFAmount1Height
                Else
                    tlpQuestions.RowStyles(0).Height = BFAmount2Height
                End If
            Finally
                Invalidate()
                ResumeLayout()
            End Try
        End Set
    End Property

#End Region


End Class
