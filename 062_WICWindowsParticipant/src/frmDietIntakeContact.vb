' Records a new diet intake contact for a participant, or edits an existing one, in a dialog. The
' dialog shows a grid of food categories for the participant's age category, where the user types
' reported amounts that are compared with recommended amounts, plus feeding, supplement and
' referral answers. Before showing the form, the caller sets Participant and IsEdit, and for
' editing also DietIntakeContact, DietIntake and DietRecommendations. Load works out the age
' category, fills the feeding-method list and builds the grid. OK then checks the grid, copies the
' controls into the contact and DietIntake objects, merges the contact's own broken rules, and
' saves through the participant service agent. All checks collect into the shared mBrokenRules,
' which is cleared at the start of each validation pass.
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.Common.Utilities
Imports WIC.ServiceAgents
Imports WIC.Common.[Shared]
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.Windows.Common
Imports WIC.Windows.Participant.Utilities
Imports WIC.LocalCache
Imports WIC.Windows.Common.Utilities

''' <summary>
''' Derives from the framework's base Form, so HandleException, ClearHalo and the
''' FormVerificationException flow used below come from that base or from the imported helpers.
''' </summary>
Public Class frmDietIntakeContact
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "Class level Declarations"

    Dim mResourceManager As WIC.Common.ResourceManager
    Dim mUtilities As WIC.Common.Utilities
    ''' <summary>
    ''' Shared sink for every validation pass: VerifyGridData, VerifyContactDate and the business
    ''' object's own rules all add here, and whoever starts a pass clears it first.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mDietIntake As New DietIntake
    ''' <summary>
    ''' The edit branch reads its grid rows from this collection, and AddDietIntake appends new rows
    ''' to it after a successful save, so the caller must assign it in both modes.
    ''' </summary>
    Private mDietRecommendations As DietRecommendations
    ''' <summary>
    ''' The table name "Data" must match the table style's MappingName, or the grid ignores the
    ''' custom column styles and shows raw columns.
    ''' </summary>
    Private mDataTable As New DataTable("Data")
    ''' <summary>
    ''' Set in Load from the age-category lookup, and read later by BindDietIntakeResponseGrid (to
    ''' fetch food categories) and by the save methods.
    ''' </summary>
    Private mAgeCategoryID As Integer
    Private mAgeCategoryDiscription As String
    Private mDietIntakeContact As DietIntakeContact
    Private mParticipant As WIC.Participant.Participant
    Private mIsEdit As Boolean = False
    ''' <summary>
    ''' True only when the business rule allows referral and the member is pregnant or
    ''' breastfeeding; it decides whether the referral checkbox is copied on save.
    ''' </summary>
    Private mIsReferBFCounselerEnabled As Boolean = False
    Private mIsAssignRisksOutsideCert As Boolean = False
    ''' <summary>
    ''' Maximum age of a contact date in days: a date 366 days before now fails and a date 365 days
    ''' before passes.
    ''' </summary>
    Const ContactDateValidRange = 365
    Const FormCaptionForAdd As String = "Add Diet Intake Information"
    Const FormCaptionForEdit As String = "Edit Diet Intake Information"
    ''' <summary>
    ''' Negative offset added to the certification start date, so an infant's contact may fall up to
    ''' 30 days before it. For example, with a start on day 100, day 70 passes and day 69 fails.
    ''' </summary>
    Const EligibleDaysForBeforeStartOfCertification As Integer = -30
    Const FoodCategoryColumHeading As String = "Food Category"
    Const ReportedColumHeading As String = "Reported"
    Const RecommendedColumHeading As String = "Recommended"
    Const ResultColumHeading As String = "Result"
    ''' <summary>
    ''' Passed as the Reported text box's maximum length, so at most two characters can be typed per
    ''' cell.
    ''' </summary>
    Const TextBoxMaxLength As Integer = 2
    Const EnterKey As String = "13"
    Const FoodCategoryColumnName As String = "Food Category"
    Const ReportedColumnName As String = "Reported"
    Const RecommendedColumnName As String = "Recommended"
    Const ResultColumnName As String = "Result"
    Const RecommendationColumnHeading As String = "RecommendationId"

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Caller-supplied recommendations. Editing binds them to the grid and updates them in place,
    ''' while adding appends to them after the save.
    ''' </summary>
    Public Property DietRecommendations() As DietRecommendations
        Get
            Return Me.mDietRecommendations
        End Get
        Set(ByVal Value As DietRecommendations)
            Me.mDietRecommendations = Value
        End Set
    End Property

    Public Property DietIntake() As DietIntake
        Get
            Return Me.mDietIntake
        End Get
        Set(ByVal Value As DietIntake)
            Me.mDietIntake = Value
        End Set
    End Property

    Public Property DietIntakeContact() As DietIntakeContact
        Get
            Return Me.mDietIntakeContact
        End Get
        Set(ByVal Value As DietIntakeContact)
            Me.mDietIntakeContact = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads, because Load dereferences Participant.Member straight
    ''' away to get the age and WIC status.
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    ''' <summary>
    ''' Chooses between the add path (empty grid from the age category's food categories) and the
    ''' edit path (grid filled from DietRecommendations, date locked), both in binding and in
    ''' btnOK_Click.
    ''' </summary>
    Public Property IsEdit() As Boolean

        Get
            Return Me.mIsEdit
        End Get
        Set(ByVal value As Boolean)
            Me.mIsEdit = value
        End Set
    End Property
#End Region


#Region "Private methods"

    ''' <summary>
    ''' Builds the five-column table and fills it in one of two ways: on add, from the food
    ''' categories for mAgeCategoryID with Reported left blank; on edit, from DietRecommendations
    ''' with Result worked out. It then attaches a table style whose visible columns depend on
    ''' whether the member is an infant. Any failure is reported through HandleException rather than
    ''' thrown, so the form still opens.
    ''' </summary>
    Private Sub BindDietIntakeResponseGrid()
        Const RecommendationColumnHeading As String = "RecommendationId"
        Dim mFoodCategoryColumn As New DataColumn(FoodCategoryColumnName, System.Type.GetType("System.String"))
        Dim mReportedColumn As New DataColumn(ReportedColumnName, System.Type.GetType("System.String"))
        Dim mRecommendedColumn As New DataColumn(RecommendedColumnName, System.Type.GetType("System.String"))
        Dim mResultColumn As New DataColumn(ResultColumnName, System.Type.GetType("System.String"))
        Dim mRecommendationId As New DataColumn(RecommendationColumnHeading, System.Type.GetType("System.String"))
        Dim mDataRow As DataRow
        Dim mDataTableStyle As DataGridTableStyle
        Dim mDietIntakeFoodCategories As DietIntakeFoodCategories
        Dim mDietIntakeFoodCategory As DietIntakeFoodCategory
        Dim mDietRecommendation As DietRecommendation
        Dim mTextBoxColumnStyle As DataGridTextBoxColumn

        Dim mFoodCategoryColumnWidth As Integer
        Dim mReportedColumnWidth As Integer
        Dim mRecommendedColumnWidth As Integer
        Dim mResultColumnWidth As Integer
        Dim mDataGridWidth As Integer

        Try
            mDataGridWidth = dgDietIntakeResponse.Width

            ' Food Category takes 40% of the grid width and the remaining columns split the rest,
            ' each result rounded to an Integer. For a 500-pixel grid: 200 for food, then 150 and
            ' 150 for infants, or 100, 100 and 100 for everyone else.
            mFoodCategoryColumnWidth = mDataGridWidth * 0.4
            mDataTable.Columns.Add(mFoodCategoryColumn)

            mDataTable.Columns.Add(mReportedColumn)

            mDataTable.Columns.Add(mRecommendedColumn)

            mDataTable.Columns.Add(mResultColumn)

            ' RecommendationId is kept in the table but gets no column style, so it stays hidden
            ' while still letting the save methods match each row to its response and
            ' recommendation by ID.
            mDataTable.Columns.Add(mRecommendationId)

            If Not mIsEdit Then

                ' Depends on mAgeCategoryID having been set in Load before this method runs.
                mDietIntakeFoodCategories = ServiceAgents.Instance.ParticipantServicesAgent.GetFoodCateGories(mAgeCategoryID)

                For Each mDietIntakeFoodCategory In mDietIntakeFoodCategories
                    mDataRow = mDataTable.NewRow
                    mDataRow.Item(0) = mDietIntakeFoodCategory.FoodDescription
                    mDataRow.Item(1) = ""
                    mDataRow.Item(2) = mDietIntakeFoodCategory.RecommendedAmount
                    mDataRow.Item(3) = ""
                    mDataRow.Item(4) = mDietIntakeFoodCategory.DiRecommendationID
                    mDataTable.Rows.Add(mDataRow)
                Next

                uccContactDate.Value = Date.Today
                Me.Text = FormCaptionForAdd
                uccContactDate.Focus()

            Else
                'Edit part

                mDietIntakeContact = ServiceAgents.Instance.ParticipantServicesAgent.GetDietIntakeContact(mDietIntakeContact)

                ' This date is overwritten a few lines below by the reloaded contact's
                ' ContactDate, so the reloaded contact's value is the one shown.
                uccContactDate.Value = mDietIntake.ContactDate
                Me.Text = FormCaptionForEdit
                ' On edit the contact date is locked, which also turns off VerifyContactDate's
                ' checks, since they only run when the control is enabled.
                uccContactDate.Enabled = False

                For Each mDietRecommendation In mDietRecommendations
                    mDataRow = mDataTable.NewRow
                    mDataRow.Item(0) = mDietRecommendation.FoodDescription
                    mDataRow.Item(1) = mDietRecommendation.Reported
                    mDataRow.Item(2) = mDietRecommendation.RecommendedAmount

                    ' Result is the sign of reported minus recommended. For example, reported 2
                    ' and recommended 3 gives -1, shown as "-"; 3 and 3 gives "OK"; 4 and 3 gives
                    ' "+".
                    Select Case mDietRecommendation.Reported - mDietRecommendation.RecommendedAmount
                        Case Is = 0
                            mDataRow.Item(3) = "OK"
                        Case Is < 0
                            mDataRow.Item(3) = "-"
                        Case Is > 0
                            mDataRow.Item(3) = "+"
                    End Select
                    mDataRow.Item(4) = mDietRecommendation.DiRecommendationID

                    mDataTable.Rows.Add(mDataRow)
                Next


                uccContactDate.Value = mDietIntakeContact.ContactDate
                ' Needs the combo already bound by LoadFeedMethods, which is why Load calls that
                ' before binding the grid.
                cboHaveYouThoughtAboutBreastfeeding.SelectedValue = mDietIntakeContact.PlannedFeedingMethodCode
                umeBreastFeedTimesDay.Text = mDietIntakeContact.BreastfeedingTimesPerDay
                umeFormulaOzsDay.Text = mDietIntakeContact.FormulaOzsPerDay
                chkEatNonfoodItems.Checked = mDietIntakeContact.IsEatingNonFoodItems
                chkSpecialDiet.Checked = mDietIntakeContact.IsOnASpecialDiet
                chkVitamins.Checked = mDietIntakeContact.IsTakingVitamins
                chkIronSupplements.Checked = mDietIntakeContact.IsTakingIronSupplements
                chkReferBFCounselor.Checked = mDietIntakeContact.ReferedToBreastfeedingCounselor
                ' Only pregnant members keep a planned feeding method; for anyone else the combo
                ' is cleared to no selection.
                If mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant Then
                    cboHaveYouThoughtAboutBreastfeeding.SelectedValue = mDietIntakeContact.PlannedFeedingMethodCode.Trim
                Else
                    cboHaveYouThoughtAboutBreastfeeding.SelectedIndex = -1
                End If

            End If

            mDataTableStyle = New DataGridTableStyle()

            mDataTableStyle.MappingName = "Data"
            mDataTableStyle.RowHeadersVisible = False

            ' Infants get no Result column, so their Reported and Recommended columns each widen
            ' from 20% to 30% to fill the space.
            If mParticipant.Member.WicStatusCode = WicStatusCode.Infant Then
                mRecommendedColumnWidth = mDataGridWidth * 0.3
                mReportedColumnWidth = mDataGridWidth * 0.3
            Else
                mRecommendedColumnWidth = mDataGridWidth * 0.2
                mResultColumnWidth = mDataGridWidth * 0.2
                mReportedColumnWidth = mDataGridWidth * 0.2
            End If


            GuiUtils.AddColumnToTableStyle(mDataTableStyle, FoodCategoryColumHeading, FoodCategoryColumnName, mFoodCategoryColumnWidth, "", HorizontalAlignment.Left, False)

            ' Reported is the only editable column and is added second, which is why
            ' GridColumnStyles(1) below is the text box that gets the key filter.
            GuiUtils.AddTextboxColumnToTableStyle(mDataTableStyle, ReportedColumHeading, ReportedColumnName, mReportedColumnWidth, TextBoxMaxLength, HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(mDataTableStyle, RecommendedColumHeading, RecommendedColumnName, mRecommendedColumnWidth, "", HorizontalAlignment.Left, False)

            If mParticipant.Member.WicStatusCode <> WicStatusCode.Infant Then
                GuiUtils.AddColumnToTableStyle(mDataTableStyle, ResultColumHeading, ResultColumnName, mResultColumnWidth, "", HorizontalAlignment.Center, False)
            End If

            ' Stops the grid from offering a blank new row, so the rows always match the loaded
            ' categories one for one.
            mDataTable.DefaultView.AllowNew = False
            dgDietIntakeResponse.TableStyles.Add(mDataTableStyle)
            dgDietIntakeResponse.AllowNavigation = False
            mDataTableStyle.AllowSorting = False
            dgDietIntakeResponse.DataSource = mDataTable.DefaultView

            ' Result is read-only here, so the ColumnChanged handler has to lift that flag briefly
            ' before writing to it.
            mDataTable.Columns(FoodCategoryColumnName).ReadOnly = True
            mDataTable.Columns(ReportedColumnName).ReadOnly = False
            mDataTable.Columns(RecommendedColumnName).ReadOnly = True
            mDataTable.Columns(ResultColumnName).ReadOnly = True

            If mParticipant.Member.WicStatusCode <> WicStatusCode.Infant Then
                ' Live Result recalculation is only wired when a Result column is shown, that is,
                ' for non-infants.
                AddHandler mDataTable.ColumnChanged, AddressOf Me.dgDietIntakeResponse_ColumnChanged
            End If

            mTextBoxColumnStyle = CType(mDataTableStyle.GridColumnStyles(1), DataGridTextBoxColumn)
            If Not mTextBoxColumnStyle Is Nothing Then
                AddHandler mTextBoxColumnStyle.TextBox.KeyPress, AddressOf Me.dgDietIntakeResponse_KeyPress
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mFoodCategoryColumn = Nothing
            mReportedColumn = Nothing
            mRecommendedColumn = Nothing
            mResultColumn = Nothing
            mRecommendationId = Nothing
            mDietIntakeFoodCategories = Nothing
            mDataRow = Nothing
            mDataTableStyle = Nothing
            mDietIntakeFoodCategory = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Checks the contact date in a fixed order, and because of the ElseIf chain only the first
    ''' failing check adds a rule. It skips everything when the date control is disabled. It throws
    ''' a FormVerificationException if mBrokenRules holds anything, including rules left by an
    ''' earlier caller, so callers clear the collection first.
    ''' </summary>
    Private Sub VerifyContactDate()

        If uccContactDate.Enabled Then
            'Verify contact date
            If uccContactDate.Value Is System.DBNull.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10004D), String.Empty, "ContactDate")
            ElseIf CDate(uccContactDate.Text) > Now Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10166D), String.Empty, "ContactDate")
            ElseIf DateDiff(DateInterval.Day, CDate(uccContactDate.Value), Now) > ContactDateValidRange Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10089D), String.Empty, "ContactDate")
            ElseIf CDate(uccContactDate.Value) <= GetRecentContactDate() Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10090D), String.Empty, "ContactDate")
            ElseIf mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant Or mParticipant.Member.WicStatusCode = WicStatusCode.NonBreastFeeding Or mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding Then
                If mParticipant.Member.CertStartDate > CDate(uccContactDate.Value) Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10168D), String.Empty, "ContactDate")
                End If
            ElseIf mParticipant.Member.WicStatusCode = WicStatusCode.Infant Then
                If mParticipant.Member.DateOfBirth > CDate(uccContactDate.Value) Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10167D), String.Empty, "ContactDate")
                ElseIf Not (mParticipant.Certification Is Nothing) Then
                    If DateAdd(DateInterval.Day, EligibleDaysForBeforeStartOfCertification, mParticipant.Member.CertStartDate) > CDate(uccContactDate.Value) Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10168D), String.Empty, "ContactDate")
                    End If
                End If
            End If
        End If  'If uccContactDate.Enabled

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' Called from btnOK_Click before saving. It leaves any broken rules in mBrokenRules without
    ''' throwing, so AddDietIntake or EditDietIntake can merge the business object's rules and throw
    ''' once with the full list. Contact date rules are not part of this pass; they run from the
    ''' date control's Validating event.
    ''' </summary>
    Private Sub Verify()

        'This procedure will validate the data entered on the form and
        'stop processing if a broken rule is detected.

        mBrokenRules.Clear()
        ClearHalo()
        VerifyGridData() 'Verify Grid Data        
    End Sub

    ''' <summary>
    ''' Binds the planned-feeding-method list with a blank entry appended, which lets the user leave
    ''' the question unanswered.
    ''' </summary>
    Private Sub LoadFeedMethods()
        Dim mFeedMethods As New DictionaryListItems
        Dim mBlankFeedMethod As New DictionaryListItem

        mFeedMethods = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.PLANNED_FEEDING_METHODS, False, False)

        mBlankFeedMethod.ExternalID = String.Empty
        mBlankFeedMethod.Description = String.Empty
        mFeedMethods.Add(mBlankFeedMethod)

        With cboHaveYouThoughtAboutBreastfeeding
            'Reset binding context
            .BindingContext = New BindingContext
            'Bind the combobox
            .DataSource = mFeedMethods
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            ' Starts with nothing selected rather than the first list item.
            .SelectedIndex = -1
        End With

        mFeedMethods = Nothing
        mBlankFeedMethod = Nothing
    End Sub

    ''' <summary>
    ''' Adds one error per row whose Reported cell is empty, putting that row's food category into
    ''' the message, so each blank category is named on its own.
    ''' </summary>
    Private Sub VerifyGridData()
        Dim mDataRow As DataRow
        For Each mDataRow In mDataTable.Rows
            If mDataRow.Item("Reported") Is System.DBNull.Value Or mDataRow.Item("Reported") Is String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", mDataRow.Item("Food Category")), String.Empty, "DietIntake")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies only the checkbox answers and, for pregnant members with a selection, the feeding
    ''' method into mDietIntake. AddDietIntake calls it before copying the remaining fields.
    ''' </summary>
    Private Sub AssignCommonData()
        mDietIntake.IsEatingNonFoodItems = chkEatNonfoodItems.Checked
        mDietIntake.IsOnASpecialDiet = chkSpecialDiet.Checked
        mDietIntake.IsTakingIronSupplements = chkIronSupplements.Checked
        mDietIntake.IsTakingVitamins = chkVitamins.Checked

        If mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant And cboHaveYouThoughtAboutBreastfeeding.SelectedIndex > -1 Then
            mDietIntake.PlannedFeedingMethodCode = cboHaveYouThoughtAboutBreastfeeding.SelectedValue
        End If
    End Sub

    'Esc Key opens a text box in the DataGrid only on the frmDietIntake; 
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Escape disposes the form directly and reports the key as handled, so the base class
        ' never treats it as a cancel.
        If keyData = System.Windows.Forms.Keys.Escape Then
            Me.Dispose()
            Return True
        End If
        Return MyBase.ProcessDialogKey(keyData)

    End Function

#End Region

#Region "Private procedures"

    ''' <summary>
    ''' Linear search of the loaded contact's responses by recommendation ID, returning the first
    ''' match or Nothing.
    ''' </summary>
    Private Function FilterDietIntakeResponse(ByVal recommendationId As Integer) As DietIntakeContactResponse
        Dim mDietIntakeContactResponse As DietIntakeContactResponse
        For Each mDietIntakeContactResponse In Me.mDietIntakeContact.DietIntakeContactResponses
            If mDietIntakeContactResponse.DiRecommendationID = recommendationId Then
                Return mDietIntakeContactResponse
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Linear search of DietRecommendations by ID, returning the first match or Nothing.
    ''' </summary>
    Private Function FilterDietRecommendation(ByVal recommendationId As Integer) As DietRecommendation
        Dim mDietRecommendation As DietRecommendation
        For Each mDietRecommendation In Me.mDietRecommendations
            If mDietRecommendation.DiRecommendationID = recommendationId Then
                Return mDietRecommendation
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Saves changes to an existing contact. It copies the controls into both mDietIntakeContact
    ''' and mDietIntake, runs the contact's own Verify and merges its rules into mBrokenRules, and
    ''' throws if any rule is broken. Only after that does it update each matched response and
    ''' recommendation from the grid and save. Because the save comes last, a validation failure
    ''' leaves the service untouched.
    ''' </summary>
    Private Sub EditDietIntake()

        Dim mDietIntakeResponse As DietIntakeContactResponse
        Dim mDietRecommendation As DietRecommendation
        Dim mBrokenRule As DRALENIA.BPDS.Rule
        Dim mDataRow As DataRow

        Try
            ' A disabled or empty breastfeeding field is stored as -1, which the code uses to mean
            ' "not answered"; the formula field below follows the same rule.
            If umeBreastFeedTimesDay.Enabled = True And umeBreastFeedTimesDay.Text.Length > 0 Then
                mDietIntakeContact.BreastfeedingTimesPerDay = umeBreastFeedTimesDay.Text
                mDietIntake.BreastfeedingTimesPerDay = umeBreastFeedTimesDay.Text
            Else
                mDietIntakeContact.BreastfeedingTimesPerDay = -1
                mDietIntake.BreastfeedingTimesPerDay = -1
            End If

            If Not Me.Participant.Certification Is Nothing Then
                mDietIntakeContact.CertificationStartDate = Me.Participant.Certification.StartDate
            End If

            If umeFormulaOzsDay.Enabled = True And umeFormulaOzsDay.Text.Length > 0 Then
                mDietIntakeContact.FormulaOzsPerDay = umeFormulaOzsDay.Text
                mDietIntake.FormulaOzsPerDay = umeFormulaOzsDay.Text
            Else
                mDietIntakeContact.FormulaOzsPerDay = -1
                mDietIntake.FormulaOzsPerDay = -1
            End If

            ' When the combo is disabled (non-pregnant members), the feeding method is stored as
            ' the string "0" instead of the selection.
            If cboHaveYouThoughtAboutBreastfeeding.Enabled = True Then
                mDietIntakeContact.PlannedFeedingMethodCode = Trim(CStr(cboHaveYouThoughtAboutBreastfeeding.SelectedValue))
                mDietIntake.PlannedFeedingMethodCode = Trim(CStr(cboHaveYouThoughtAboutBreastfeeding.SelectedValue))
            Else
                mDietIntakeContact.PlannedFeedingMethodCode = CStr(0)
                DietIntake.PlannedFeedingMethodCode = CStr(0)
            End If

            With mDietIntakeContact
                .IsEatingNonFoodItems = chkEatNonfoodItems.Checked
                .IsTakingIronSupplements = chkIronSupplements.Checked
                .IsTakingVitamins = chkVitamins.Checked
                .AgeCategoryId = mAgeCategoryID
                .WicStatusCode = mParticipant.Member.WicStatusCode
                .IsOnASpecialDiet = chkSpecialDiet.Checked
                .ContactDate = uccContactDate.Value()
                .StateWicId = mParticipant.StateWicId
                If mIsReferBFCounselerEnabled And (mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant Or mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding) Then
                    .ReferedToBreastfeedingCounselor = chkReferBFCounselor.Checked
                End If
            End With

            mDietIntakeContact.Verify()
            If mDietIntakeContact.BrokenRules.Count > 0 Then
                For Each mBrokenRule In mDietIntakeContact.BrokenRules
                    mBrokenRules.Add(mBrokenRule)
                Next
            End If

            'Raise exception if checks fail
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

            ' Each grid row is matched to its existing response and recommendation through the
            ' hidden RecommendationId column, and those objects are updated in place rather than
            ' replaced.
            For Each mDataRow In mDataTable.Rows
                mDietIntakeResponse = FilterDietIntakeResponse(CInt(mDataRow.Item(RecommendationColumnHeading)))
                mDietIntakeResponse.Units = mDataRow.Item(ReportedColumnName)

                mDietRecommendation = FilterDietRecommendation(CInt(mDataRow.Item(RecommendationColumnHeading)))
                mDietRecommendation.ContactDate = uccContactDate.Value
                mDietRecommendation.FoodDescription = mDataRow.Item(FoodCategoryColumnName)
                mDietRecommendation.Reported = mDataRow.Item(ReportedColumnName)
                mDietRecommendation.RecommendedAmount = mDataRow.Item(RecommendedColumnName)
                mDietRecommendation.DiRecommendationID = mDataRow.Item(RecommendationColumnHeading)
            Next

            With mDietIntake
                .IsEatingNonFoodItems = chkEatNonfoodItems.Checked
                .IsTakingIronSupplements = chkIronSupplements.Checked
                .IsTakingVitamins = chkVitamins.Checked
                .AgeCategoryId = mAgeCategoryID
                .WicStatusCode = mParticipant.Member.WicStatusCode
                .ContactDate = uccContactDate.Value
                .StateWicId = mParticipant.StateWicId
                .IsOnASpecialDiet = chkSpecialDiet.Checked
                .AgeDescription = mAgeCategoryDiscription
                If mIsReferBFCounselerEnabled Then
                    .ReferedToBreastfeedingCounselor = chkReferBFCounselor.Checked
                End If
            End With

            ' The service returns the saved contact, which replaces the form's copy.
            mDietIntakeContact = ServiceAgents.Instance.ParticipantServicesAgent.SaveDietIntake(mDietIntakeContact)

            If mParticipant.CertHistoryControl.CertHistoryType Is Nothing Then
                ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(StaffTask.DietIntake, 1)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            mDietIntakeResponse = Nothing
            mDietRecommendation = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Creates a new contact with one response per grid row, validates it the same way as
    ''' EditDietIntake, then saves. New recommendations are gathered in a local list and added to
    ''' DietRecommendations only after SaveDietIntake returns, so a failed save leaves the caller's
    ''' collection as it was.
    ''' </summary>
    Private Sub AddDietIntake()

        Dim mNewDietIntakeContact As DietIntakeContact
        Dim mDietIntakeContactResponse As DietIntakeContactResponse
        Dim mDietIntakeContactResponses As DietIntakeContactResponses
        Dim mDietRecommendation As DietRecommendation
        Dim mBrokenRule As DRALENIA.BPDS.Rule
        Dim mDataRow As DataRow
        Dim mNewDietRecommendations As New System.Collections.Generic.List(Of DietRecommendation)

        ' A fresh contact is created on every OK press, so a retry after a validation error does
        ' not pile up responses from the earlier attempt.
        mDietIntakeContact = New DietIntakeContact()
        mDietIntakeContact.DietIntakeContactResponses = New DietIntakeContactResponses

        AssignCommonData()

        Try
            mDietIntakeContactResponses = New DietIntakeContactResponses
            mNewDietIntakeContact = New DietIntakeContact()
            mNewDietIntakeContact.DietIntakeContactResponses = New DietIntakeContactResponses

            ' Same -1 "not answered" rule as in EditDietIntake for the breastfeeding and formula
            ' fields.
            If umeBreastFeedTimesDay.Enabled = True And umeBreastFeedTimesDay.Text.Length > 0 Then
                mDietIntakeContact.BreastfeedingTimesPerDay = umeBreastFeedTimesDay.Text
                DietIntake.BreastfeedingTimesPerDay = umeBreastFeedTimesDay.Text
            Else
                mDietIntakeContact.BreastfeedingTimesPerDay = -1
                DietIntake.BreastfeedingTimesPerDay = -1
            End If

            If umeFormulaOzsDay.Enabled = True And umeFormulaOzsDay.Text.Length > 0 Then

                mDietIntakeContact.FormulaOzsPerDay = umeFormulaOzsDay.Text
                DietIntake.FormulaOzsPerDay = umeFormulaOzsDay.Text
            Else
                mDietIntakeContact.FormulaOzsPerDay = -1
                DietIntake.FormulaOzsPerDay = -1
            End If


            If cboHaveYouThoughtAboutBreastfeeding.Enabled = True Then

                mDietIntakeContact.PlannedFeedingMethodCode = Trim(CStr(cboHaveYouThoughtAboutBreastfeeding.SelectedValue))
                DietIntake.PlannedFeedingMethodCode = Trim(CStr(cboHaveYouThoughtAboutBreastfeeding.SelectedValue))
            Else
                mDietIntakeContact.PlannedFeedingMethodCode = CStr(0)
                DietIntake.PlannedFeedingMethodCode = CStr(0)
            End If


            With mDietIntakeContact
                .IsEatingNonFoodItems = chkEatNonfoodItems.Checked
                .IsTakingIronSupplements = chkIronSupplements.Checked
                .IsTakingVitamins = chkVitamins.Checked
                .AgeCategoryId = mAgeCategoryID
                .WicStatusCode = mParticipant.Member.WicStatusCode
                .IsOnASpecialDiet = chkSpecialDiet.Checked
                .ContactDate = uccContactDate.Value
                .StateWicId = mParticipant.StateWicId
                If mIsReferBFCounselerEnabled Then
                    .ReferedToBreastfeedingCounselor = chkReferBFCounselor.Checked
                End If
            End With

            If Not mParticipant.Certification Is Nothing Then
                mDietIntakeContact.CertificationStartDate = mParticipant.Certification.StartDate
            End If

            mDietIntakeContact.Verify()

            If mDietIntakeContact.BrokenRules.Count > 0 Then
                For Each mBrokenRule In mDietIntakeContact.BrokenRules
                    mBrokenRules.Add(mBrokenRule)
                Next
            End If

            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

            ' Each row becomes a response, keyed by recommendation ID and carrying the reported
            ' units, and a matching recommendation record for display.
            For Each mDataRow In Me.mDataTable.Rows
                mDietIntakeContactResponse = New DietIntakeContactResponse
                mDietIntakeContactResponse.DiRecommendationID = CInt(mDataRow.Item(RecommendationColumnHeading))
                mDietIntakeContactResponse.ContactDate = uccContactDate.Value
                mDietIntakeContactResponse.Units = mDataRow.Item(ReportedColumnName)
                mDietIntakeContactResponse.StateWicId = mParticipant.StateWicId
                mDietIntakeContact.DietIntakeContactResponses.Add(mDietIntakeContactResponse)

                mDietRecommendation = New DietRecommendation
                mDietRecommendation.ContactDate = uccContactDate.Value
                mDietRecommendation.FoodDescription = mDataRow.Item(FoodCategoryColumnName)
                mDietRecommendation.Reported = mDataRow.Item(ReportedColumnName)
                mDietRecommendation.RecommendedAmount = mDataRow.Item(RecommendedColumnName)
                mDietRecommendation.DiRecommendationID = CInt(mDataRow.Item(RecommendationColumnHeading))
                ' In add mode the caller must assign DietRecommendations before OK. Each row is
                ' appended to it once the save succeeds, and the list is handed to the participant.
                mNewDietRecommendations.Add(mDietRecommendation)
            Next
            If Not DietRecommendations Is Nothing Then
                Me.Participant.DietRecommendations = DietRecommendations
            End If

            With DietIntake 'added this part
                .IsEatingNonFoodItems = chkEatNonfoodItems.Checked
                .IsTakingIronSupplements = chkIronSupplements.Checked
                .IsTakingVitamins = chkVitamins.Checked
                .AgeCategoryId = mAgeCategoryID
                .WicStatusCode = mParticipant.Member.WicStatusCode
                .ContactDate = uccContactDate.Value
                .StateWicId = mParticipant.StateWicId
                .IsOnASpecialDiet = chkSpecialDiet.Checked
                .AgeDescription = mAgeCategoryDiscription
                If mIsReferBFCounselerEnabled And (mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant Or mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding) Then
                    .ReferedToBreastfeedingCounselor = chkReferBFCounselor.Checked
                End If
            End With

            ' The save happens only after every rule has passed; the returned contact replaces the
            ' local one.
            mDietIntakeContact = ServiceAgents.Instance.ParticipantServicesAgent.SaveDietIntake(mDietIntakeContact)

            For Each mDietRecommendation In mNewDietRecommendations
                DietRecommendations.Add(mDietRecommendation)
            Next

            'Add the current staff and task to the list of staff tasks. 
            If mParticipant.CertHistoryControl.CertHistoryType Is Nothing Then 'there is no current cert
                ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(StaffTask.DietIntake, 1)
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub AssignRiskfactors()
        Dim associate As Boolean = Me.mIsAssignRisksOutsideCert

    End Sub

    ''' <summary>
    ''' Sorts the participant's DietIntakes collection in place, newest first, which also changes
    ''' its order for any other code that reads it. It then returns the first ContactDate, or the
    ''' default Date when the collection is empty.
    ''' </summary>
    Private Function GetRecentContactDate() As Date
        ' If multiple diet intakes were recorded for same visit, compare to most recent diet intake
        If mParticipant.DietIntakes.Count > 0 Then
            mParticipant.DietIntakes.Sort("ContactDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
            GetRecentContactDate = mParticipant.DietIntakes(0).ContactDate
        End If
    End Function

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Sets up the form in a fixed order. It works out the age category from age in months
    ''' (infants) or years (others), loads the feeding methods, enables the date control only for a
    ''' valid certification, and binds the grid, which needs both the category ID and the bound
    ''' combo. Finally it enables the inputs that suit the member's WIC status.
    ''' </summary>
    Private Sub frmAddDietIntakeInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim mBusinessRules As New BusinessRules
        Dim mStringBuilder As New System.Text.StringBuilder
        Dim mFoodDescription As Integer
        Dim mAge As WIC.Common.Utilities.Age
        Dim mAgeCode As String
        Dim mDietIntakeAgeCategory As DietIntakeAgeCategory

        lblAgeCategory.ForeColor = System.Drawing.SystemColors.Highlight
        mResourceManager = New WIC.Common.ResourceManager

        Try

            Me.Icon = mResourceManager.GetIcon(4031D)

            'Gets the participant age in months (if Member is an Infant) or in years (if member is other than Infant)
            Call GetAge(mParticipant.Member.DateOfBirth, Date.Today, mAge)

            If mParticipant.Member.WicStatusCode = WicStatusCode.Infant Then
                mAgeCode = "M"
                mFoodDescription = mAge.Months
            Else
                mAgeCode = "Y"
                mFoodDescription = mAge.Years
            End If

            ' The status, unit code and age together pick the category; its ID drives which food
            ' categories the grid lists.
            mDietIntakeAgeCategory = ServiceAgents.Instance.ParticipantServicesAgent.GetDietIntakeAgeCategory(mParticipant.Member.WicStatusCode, mAgeCode, mFoodDescription)
            mAgeCategoryID = mDietIntakeAgeCategory.AgeCategoryId

            'Load the feed methods
            Call LoadFeedMethods()
            mAgeCategoryDiscription = mDietIntakeAgeCategory.Description
            lblAgeCategory.Text = mAgeCategoryDiscription

            'Disable contact date control if newly created cert or no change in cert
            If mParticipant.Member.HasValidCertification Then
                uccContactDate.Enabled = True
            Else
                uccContactDate.Enabled = False
            End If

            ' In edit mode this disables the contact date again, overriding the
            ' certification-based setting just above.
            BindDietIntakeResponseGrid()

            If mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant Then
                lblHaveYouThoughtAboutBreastfeeding.Enabled = True
                cboHaveYouThoughtAboutBreastfeeding.Enabled = True
            Else
                lblHaveYouThoughtAboutBreastfeeding.Enabled = False
                cboHaveYouThoughtAboutBreastfeeding.Enabled = False
            End If

            mIsAssignRisksOutsideCert = BusinessRules.IsAssignRiskFactorsAllowed

            If BusinessRules.IsReferBFCounselorEnabled And (mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant Or mParticipant.Member.WicStatusCode = WicStatusCode.BreastFeeding) Then
                chkReferBFCounselor.Visible = True
                mIsReferBFCounselerEnabled = True
            Else
                chkReferBFCounselor.Visible = False
                mIsReferBFCounselerEnabled = False
            End If

            ' Breastfeeding times and formula ounces apply only to infants; keeping them disabled
            ' for others makes the save methods store -1 for both.
            If mParticipant.Member.WicStatusCode = WicStatusCode.Infant Then
                lblBreastfeeding.Enabled = True
                umeBreastFeedTimesDay.Enabled = True
                lblFormula.Enabled = True
                umeFormulaOzsDay.Enabled = True
            Else
                lblBreastfeeding.Enabled = False
                umeBreastFeedTimesDay.Enabled = False
                lblFormula.Enabled = False
                umeFormulaOzsDay.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            mBusinessRules = Nothing
            mDietIntakeAgeCategory = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Any broken rule or save failure surfaces as an exception that HandleException reports, and
    ''' DialogResult stays unset, so the dialog stays open for correction.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Verify()

            If Not mIsEdit Then
                AddDietIntake()
            Else
                EditDietIntake()
            End If

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears earlier rules and halos before checking the date. On failure it cancels validation,
    ''' which keeps focus on the date control until the date is fixed.
    ''' </summary>
    Private Sub uccContactDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccContactDate.Validating

        Try
            mBrokenRules.Clear()
            ClearHalo()
            VerifyContactDate()
            ' On success, moves the user straight into the grid to enter reported amounts.
            dgDietIntakeResponse.Focus()
        Catch ex As Exception
            e.Cancel = True
            HandleException(ex, Me.Text)
        End Try

    End Sub

    'Misc: Check for ascii value greater than 48 - 57 are numeric
    Private Sub dgDietIntakeResponse_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim mAsciiValue As Integer

        'Convert the key to ascii value
        mAsciiValue = Asc(e.KeyChar)

        ' Keys for which IsNumericCharacter returns False are swallowed, so the Reported text box
        ' only receives characters that helper accepts.
        If IsNumericCharacter(mAsciiValue) Then
            e.Handled = False


        Else
            'Ignore the key
            e.Handled = True
        End If


    End Sub

    ''' <summary>
    ''' Recomputes Result for the edited row whenever Reported changes, using the same sign rule as
    ''' the edit-mode fill. For example, typing 4 against a recommended 3 gives 1, shown as "+". The
    ''' row comes from the grid's current cell rather than from the changed DataRow, and the
    ''' recommended value is read from grid column 2.
    ''' </summary>
    Private Sub dgDietIntakeResponse_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)

        'Some extra auto calculated fields
        Dim mDataGridCell As DataGridCell = dgDietIntakeResponse.CurrentCell
        Dim mDataGridColumnValue As String = CStr(e.ProposedValue)

        Try
            If e.Column.ColumnName.Equals("Reported") Then

                ' Result is read-only in the table, so it is unlocked only for this write and
                ' locked again straight after.
                mDataTable.Columns(3).ReadOnly = False  'Result column
                
                Select Case CInt(mDataGridColumnValue) - CInt(dgDietIntakeResponse.Item(mDataGridCell.RowNumber, 2))  '2-recommemded dataGrid Cell
                    Case 0
                        dgDietIntakeResponse.Item(mDataGridCell.RowNumber, 3) = "OK"  'result coulmn
                    Case Is < 0
                        dgDietIntakeResponse.Item(mDataGridCell.RowNumber, 3) = "-"
                    Case Is > 0
                        dgDietIntakeResponse.Item(mDataGridCell.RowNumber, 3) = "+"

                End Select

                mDataTable.Columns(3).ReadOnly = True

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mDataGridCell = Nothing
        End Try

    End Sub

    Private Sub frmAddDietIntakeContact_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        mDataTable = Nothing
        mResourceManager = Nothing
        mUtilities = Nothing
        mDietIntakeContact = Nothing
    End Sub

    ''' <summary>
    ''' Selecting all text on click lets a new value replace the old one instead of being inserted
    ''' into the mask.
    ''' </summary>
    Private Sub umeBreastFeedTimesDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeBreastFeedTimesDay.Click, umeFormulaOzsDay.Click

        CType(sender, UltraMaskedEditControl).SelectAll()

    End Sub

    ''' <summary>
    ''' Whenever the grid selection changes, focus moves to the first enabled input below the grid:
    ''' feeding method, then breastfeeding, then formula, then the non-food checkbox.
    ''' </summary>
    Private Sub dgDietIntakeResponse_Validating() Handles dgDietIntakeResponse.SelectionChanged
        If cboHaveYouThoughtAboutBreastfeeding.Enabled Then
            cboHaveYouThoughtAboutBreastfeeding.Focus()
        Else
            If umeBreastFeedTimesDay.Enabled Then
                umeBreastFeedTimesDay.Focus()
            Else
                If umeFormulaOzsDay.Enabled Then
                    umeFormulaOzsDay.Focus()
                Else
                    chkEatNonfoodItems.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub frmDietIntakeContact_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Pressing Enter anywhere the form sees the key runs the same validation and save path as
        ' the OK button.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If

    End Sub


#End Region


End Class
