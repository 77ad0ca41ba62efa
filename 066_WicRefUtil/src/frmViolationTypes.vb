' Lets a user with the right permissions view and edit the list of vendor violation types in a
' grid, then save the changes through the vendor service. On load, the form builds the grid
' columns, reads the violation types as XML into a typed dataset, and binds the dataset's first
' table to the grid. Per-row editing rules are then applied from the current user's rights, the
' system-defined flag and the in-use flag. Table and grid events fill in default values, give new
' rows negative IDs and keep sort values unique while the user edits. Save and close both check
' the dataset for changes, validate the grid, send only the changed rows, and reload from the
' service afterwards.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Rule
Imports WIC.Windows.Common
Imports WIC.Common
Imports System.IO
Imports WIC.ServiceAgents
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Vendor

''' <summary>
''' Editor form for violation types, derived from the framework's Form so that grid features such as
''' SuppressDataErrors and ClearHalo are available.
''' </summary>
Public Class frmViolationTypes
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Code"

    ''' <summary>
    ''' Pairs each column's header text with the dataset column it binds to. SetupGrid uses the data
    ''' property as the grid column Name. Because Description, Category, Classification and Active
    ''' use the same string for both, code that looks cells up by a Heading constant still finds the
    ''' right column.
    ''' </summary>
    Private Class ColNames
        Public Const DescriptionHeading As String = "Description"
        Public Const DescriptionDataProperty As String = "Description"
        Public Const CategoryHeading As String = "Category"
        Public Const CategoryDataProperty As String = "Category"
        Public Const classificationHeading As String = "Classification"
        Public Const classificationDataProperty As String = "Classification"
        Public Const SanctionPointsHeading As String = "Sanction Points"
        Public Const SanctionPointsDataProperty As String = "SanctionPoints"
        Public Const DaysToApplyHeading As String = "Days to Apply"
        Public Const DaysToApplyDataProperty As String = "DaysToApply"
        Public Const SortValueHeading As String = "Sort Value"
        Public Const SortValueDataProperty As String = "SortValue"
        Public Const ActiveFlagHeading As String = "Active"
        Public Const ActiveFlagDataProperty As String = "Active"
        Public Const OriginalCategoryHeading As String = "Original Federal/State"
        Public Const OriginalCategoryDataProperty As String = "OriginalCategory"
    End Class

    Enum GridCellStatus
        NEWROW = 1
        EXISTING_NEW_ROW = 2
        UPDATED_ROW = 3
        DELETED_ROW = 4
    End Enum

#End Region

#Region "Private Constants"

    ''' <summary>
    ''' Name and data property of the hidden grid column holding the "Y"/"N" system-defined flag.
    ''' EnableDisableGrid and btnDelete_Click read this column to lock or protect built-in types.
    ''' </summary>
    Const COL_SYSTEM_DEFINED As String = "SystemDefined"

#End Region

#Region "Private Properties"

    ''' <summary>
    ''' Supplies the form icon and the localized access-denied message text.
    ''' </summary>
    Private mResourceManager As New ResourceManager
    Private mLoaded As Boolean = False
    Private mDataSaved As Boolean = False
    Private mDisposed As Boolean = False
    Private mCurrentRowIndex As Int16 = 0
    Private mValidatingRowIndex As Int16 = 0
    Private mCurrentRowValue As String = String.Empty
    Private mValueChanged As Boolean = False
    Private mActiveStatusChanged As Boolean = False
    Private mFormTitle As String
    ''' <summary>
    ''' Typed dataset behind the grid. SetGridDataSource replaces it on every load and after every
    ''' save, and AcceptChanges is called at once, so its change tracking only ever reflects edits
    ''' made since the last load.
    ''' </summary>
    Private mdsViolationTypes As dsViolationTypes
    ''' <summary>
    ''' Wraps the current dataset. SaveChanges swaps in the saved rows and then drops the wrapper,
    ''' because SetGridDataSource builds a new one.
    ''' </summary>
    Private mViolationTypeWrapper As ViolationTypedsWrapper
    Private mOldCategory As String = String.Empty
    ''' <summary>
    ''' View mode makes every row read-only in EnableDisableGrid and hides Save in
    ''' CheckPreconditionsOK. Load forces View when the user lacks Write rights on violation types.
    ''' </summary>
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Write-only: the value is applied to Me.Text in Initialize, so it must be set before the form
    ''' loads.
    ''' </summary>
    Public WriteOnly Property FormTitle() As String
        Set(ByVal value As String)
            mFormTitle = value
        End Set
    End Property

    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return Me.mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            Me.mFormMode = Value
        End Set
    End Property

#End Region

#Region "Seach results grid variables"
    ''' <summary>
    ''' Declared WithEvents so that mData_ColumnChanging can supply defaults whenever the grid
    ''' pushes a null into the bound table.
    ''' </summary>
    Private WithEvents mData As DataTable = Nothing

#End Region

#Region "Events"

#Region "Form level Events"

    ''' <summary>
    ''' Closing prompts only when HasChanges is true. Yes saves and keeps the form open if
    ''' validation or saving fails. No disposes the form and drops the edits. Cancel keeps the form
    ''' open. After a successful save, the reload accepts all changes, so no prompt follows.
    ''' </summary>
    Private Sub frmViolationTypes_FormClosing(ByVal sender As Object, _
                                                ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            ' The wait cursor covers a save that may call the service; Finally restores it on
            ' every path.
            Me.Cursor = Cursors.WaitCursor

            ' This uses the dataset's raw change flag rather than DataSetChanged. An edit that
            ' only adds or removes surrounding spaces therefore still triggers the prompt here,
            ' even though the Save button would treat it as unchanged.
            If mdsViolationTypes.HasChanges Then

                Dim message As String = "Do you want to save your changes?"
                Dim answer As MsgBoxResult = MsgBox(message, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, Me.Text)
                Select Case answer

                    Case MsgBoxResult.Yes
                        If SaveChanges() = False Then
                            e.Cancel = True
                        End If

                    Case MsgBoxResult.No
                        Me.Dispose()

                    Case MsgBoxResult.Cancel
                        e.Cancel = True

                End Select

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Sets up context help, drops to View mode for users without Write rights, and then builds and
    ''' fills the grid. The mode must be settled before Initialize, because EnableDisableGrid reads
    ''' it while the rows are bound.
    ''' </summary>
    Private Sub frmViolationTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Cursor = Cursors.WaitCursor

            'Initialize the Help Provider
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.VENDOR, HelpIntegration.MainExecutableModeEnum.NONE)
            ' Help opens by topic ID, so the keyword below must match a topic in the help file
            ' whose path HelpIntegration supplies.
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "400700")

            If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.VendorViolationTypes) Then
                Me.FormMode = FormModeTypeEnum.View
            End If

            ' Framework grid option that keeps binding errors from surfacing as dialogs;
            ' dgvViolationTypes_DataError still sees them.
            Me.dgvViolationTypes.SuppressDataErrors = True
            Me.Initialize()

        Catch ex As System.Exception
            HandleException(ex, Me.Text)

        Finally

            Cursor = Cursors.Default

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Saves only when DataSetChanged finds a real difference, then closes. With no differences it
    ''' just closes. If validation fails, SaveChanges returns False and the form stays open with the
    ''' errors marked.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try

            Dim Success As Boolean = True
            ' DataSetChanged ignores edits that only change surrounding spaces. An untouched form
            ' therefore closes without calling the service.
            If DataSetChanged() Then
                Success = SaveChanges()
            End If

            If Success Then
                Me.Close()
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Cursor = Cursors.Default

        End Try

    End Sub

#End Region

#Region "Initialization"

    ''' <summary>
    ''' Builds the columns before binding so the table binds to the DataPropertyNames already
    ''' defined, then loads the data and applies the per-row locks. Without Write rights, Save is
    ''' hidden and Close keeps its plain wording.
    ''' </summary>
    Private Sub Initialize()

        'set the form title
        Me.Text = mFormTitle
        Me.Icon = mResourceManager.GetIcon(ProgramIcons.ViolationType)
        Me.SetupGrid()

        Me.SetGridDataSource()

        ' Marks the form as fully initialized once the grid is bound.
        Me.mLoaded = True

        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.VendorViolationTypes) = False Then
            Me.btnSave.Visible = False
            Me.btnClose.Text = "Close"
        End If

    End Sub

    ''' <summary>
    ''' Adds every grid column in a fixed order: Description, Category, Classification,
    ''' SanctionPoints, DaysToApply, SortValue, Active, then hidden bookkeeping columns.
    ''' dgvViolationTypes_EditingControlShowing picks columns by index, so inserting or moving a
    ''' column here changes which cells get the digit-only filter.
    ''' </summary>
    Private Sub SetupGrid()

        ' Create the DataGridView columns

        'Description field
        Dim descriptionColumn As New DataGridViewTextBoxColumn()
        descriptionColumn.DataPropertyName = ColNames.DescriptionDataProperty.ToString
        descriptionColumn.HeaderText = ColNames.DescriptionHeading.ToString
        descriptionColumn.Name = ColNames.DescriptionDataProperty.ToString
        descriptionColumn.Width = 468
        ' Caps typed descriptions at 135 characters.
        descriptionColumn.MaxInputLength = 135
        Me.dgvViolationTypes.Columns.Add(descriptionColumn)

        'category field
        Dim categoryColumn As New DataGridViewComboBoxColumn
        categoryColumn.DataPropertyName = ColNames.CategoryDataProperty.ToString
        categoryColumn.HeaderText = ColNames.CategoryHeading.ToString
        categoryColumn.Name = ColNames.CategoryDataProperty.ToString
        categoryColumn.Width = 75
        ' Category is a combo bound to a small display/value table. Its blank entry displays a
        ' space but stores an empty string, which DataIsValid then rejects as a missing
        ' Federal/State entry.
        Me.LoadViolationCategories(categoryColumn)
        categoryColumn.DisplayStyle = DataGridViewComboBoxDisplayStyle.DropDownButton
        ' Three visible items fit the three category choices (blank, Federal, State) without
        ' scrolling.
        categoryColumn.MaxDropDownItems = 3
        Me.dgvViolationTypes.Columns.Add(categoryColumn)

        'Classification field
        Dim classificationColumn As New DataGridViewComboBoxColumn
        classificationColumn.DataPropertyName = ColNames.classificationDataProperty.ToString
        classificationColumn.HeaderText = ColNames.classificationHeading.ToString
        classificationColumn.Name = ColNames.classificationDataProperty.ToString
        classificationColumn.Width = 75
        ' Classification items come from the service at column setup, so a failed service call
        ' here stops the form from loading.
        Me.LoadViolationClassification(classificationColumn)
        classificationColumn.DisplayStyle = DataGridViewComboBoxDisplayStyle.DropDownButton
        Me.dgvViolationTypes.Columns.Add(classificationColumn)

        'Sanction Points field
        Dim sanctionPointsColumn As New DataGridViewTextBoxColumn()
        sanctionPointsColumn.DataPropertyName = ColNames.SanctionPointsDataProperty.ToString
        sanctionPointsColumn.HeaderText = ColNames.SanctionPointsHeading.ToString
        sanctionPointsColumn.Name = ColNames.SanctionPointsDataProperty.ToString
        sanctionPointsColumn.Width = 90
        ' Two characters limit typed sanction points to 0–99; the key filter and DataIsValid
        ' handle non-digits.
        sanctionPointsColumn.MaxInputLength = 2
        sanctionPointsColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        sanctionPointsColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.dgvViolationTypes.Columns.Add(sanctionPointsColumn)

        'Days to apply field
        Dim daysToApplyColumn As New DataGridViewTextBoxColumn()
        daysToApplyColumn.DataPropertyName = ColNames.DaysToApplyDataProperty.ToString
        daysToApplyColumn.HeaderText = ColNames.DaysToApplyHeading.ToString
        daysToApplyColumn.Name = ColNames.DaysToApplyDataProperty.ToString
        daysToApplyColumn.Width = 80
        ' Three characters limit typed days to apply and sort values to 0–999.
        daysToApplyColumn.MaxInputLength = 3
        daysToApplyColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        daysToApplyColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.dgvViolationTypes.Columns.Add(daysToApplyColumn)

        'sort value field
        Dim sortValueColumn As New DataGridViewTextBoxColumn()
        sortValueColumn.DataPropertyName = ColNames.SortValueDataProperty.ToString
        sortValueColumn.HeaderText = ColNames.SortValueHeading.ToString
        sortValueColumn.Name = ColNames.SortValueDataProperty.ToString
        sortValueColumn.Width = 65
        sortValueColumn.MaxInputLength = 3
        sortValueColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        sortValueColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.dgvViolationTypes.Columns.Add(sortValueColumn)

        'Active field
        Dim activeFlagColumn As New DataGridViewCheckBoxColumn()
        activeFlagColumn.DataPropertyName = "Active"
        activeFlagColumn.HeaderText = "Active"
        activeFlagColumn.Name = "Active"
        activeFlagColumn.Width = 45
        ' The dataset stores the active flag as "Y"/"N" text. These values map the checkbox state
        ' to and from those strings.
        activeFlagColumn.TrueValue = "Y"
        activeFlagColumn.FalseValue = "N"
        activeFlagColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        activeFlagColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.dgvViolationTypes.Columns.Add(activeFlagColumn)

        'checkbox field
        Dim checkboxflag As New DataGridViewCheckBoxColumn
        ' Bound to a Flag field with Boolean values; hidden from the user.
        checkboxflag.DataPropertyName = "Flag"
        checkboxflag.HeaderText = "Flag"
        checkboxflag.Name = "Flag"
        checkboxflag.TrueValue = True
        checkboxflag.FalseValue = False
        ' A hidden column takes its minimum width, as Windows Forms gives a width below it (Mono refuses one).
        checkboxflag.Width = checkboxflag.MinimumWidth
        checkboxflag.Visible = False
        Me.dgvViolationTypes.Columns.Add(checkboxflag)

        'Create a non-visible column to hold the system defined flag.
        Dim violationTypeSystemDefinedColumn As New DataGridViewTextBoxColumn
        violationTypeSystemDefinedColumn.HeaderText = ""
        violationTypeSystemDefinedColumn.DataPropertyName = COL_SYSTEM_DEFINED
        violationTypeSystemDefinedColumn.Name = COL_SYSTEM_DEFINED
        violationTypeSystemDefinedColumn.Width = violationTypeSystemDefinedColumn.MinimumWidth
        violationTypeSystemDefinedColumn.Visible = False
        Me.dgvViolationTypes.Columns.Add(violationTypeSystemDefinedColumn)

        'Violation Type ID
        Dim violationTypeIdColumn As New DataGridViewTextBoxColumn
        ' Hidden key column. Saved rows carry their service-assigned ID; rows added in the grid
        ' get negative IDs from mData_ColumnChanging or dgvViolationTypes_CellValueChanged until
        ' they are saved.
        violationTypeIdColumn.HeaderText = "ViolationTypeId"

        violationTypeIdColumn.DataPropertyName = "violationtypeid"
        violationTypeIdColumn.Width = violationTypeIdColumn.MinimumWidth
        violationTypeIdColumn.Visible = False
        violationTypeIdColumn.Name = "violationtypeid"
        Me.dgvViolationTypes.Columns.Add(violationTypeIdColumn)

        ' Hidden combo holding the category as loaded. It uses the same category list as the
        ' visible column so that its bound value displays without a combo data error.
        Dim originalCategoryColumn As New DataGridViewComboBoxColumn
        originalCategoryColumn.DataPropertyName = ColNames.OriginalCategoryDataProperty
        originalCategoryColumn.HeaderText = "Original Category"
        originalCategoryColumn.Name = ColNames.OriginalCategoryDataProperty
        originalCategoryColumn.Width = originalCategoryColumn.MinimumWidth
        originalCategoryColumn.Visible = False
        Me.LoadViolationCategories(originalCategoryColumn)
        Me.dgvViolationTypes.Columns.Add(originalCategoryColumn)

        'Cell status
        Dim cellStatusColumn As New DataGridViewTextBoxColumn()
        cellStatusColumn.DataPropertyName = String.Empty
        cellStatusColumn.HeaderText = String.Empty
        cellStatusColumn.Name = "CellStatus"
        cellStatusColumn.Width = cellStatusColumn.MinimumWidth
        cellStatusColumn.Visible = False
        Me.dgvViolationTypes.Columns.Add(cellStatusColumn)

        'Violation Type In Use
        Dim violationTypeInUseColumn As New DataGridViewTextBoxColumn
        violationTypeInUseColumn.HeaderText = "ViolationType In Use"
        violationTypeInUseColumn.DataPropertyName = "ViolationTypeInUse"
        violationTypeInUseColumn.Width = violationTypeInUseColumn.MinimumWidth
        violationTypeInUseColumn.Visible = False
        violationTypeInUseColumn.Name = "ViolationTypeInUse"
        Me.dgvViolationTypes.Columns.Add(violationTypeInUseColumn)

        'Violation Type ID exists with other category
        Dim ViolationTypeIDExistsWithOtherCategoryColumn As New DataGridViewTextBoxColumn
        ViolationTypeIDExistsWithOtherCategoryColumn.HeaderText = "Type ID Exists With Other Category"
        ViolationTypeIDExistsWithOtherCategoryColumn.DataPropertyName = "TypeIDExistsWithOtherCategory"
        ViolationTypeIDExistsWithOtherCategoryColumn.Width = ViolationTypeIDExistsWithOtherCategoryColumn.MinimumWidth
        ViolationTypeIDExistsWithOtherCategoryColumn.Visible = False
        ViolationTypeIDExistsWithOtherCategoryColumn.Name = "TypeIDExistsWithOtherCategory"
        Me.dgvViolationTypes.Columns.Add(ViolationTypeIDExistsWithOtherCategoryColumn)

        'Orig Violation Type ID 
        Dim OriginalViolationtypeIDCol As New DataGridViewTextBoxColumn
        OriginalViolationtypeIDCol.HeaderText = "OriginalViolationTypeId"
        OriginalViolationtypeIDCol.DataPropertyName = "OriginalViolationTypeId"
        OriginalViolationtypeIDCol.Width = OriginalViolationtypeIDCol.MinimumWidth
        OriginalViolationtypeIDCol.Visible = False
        OriginalViolationtypeIDCol.Name = "OriginalViolationTypeId"
        Me.dgvViolationTypes.Columns.Add(OriginalViolationtypeIDCol)

        ' Validation sets ErrorText on cells, but the grid is told not to draw error glyphs.
        ' DataIsValid reports problems in a message box and through the framework's halo instead.
        dgvViolationTypes.ShowCellErrors = False

    End Sub

    ''' <summary>
    ''' Reloads violation types from the service and rebinds. This runs on load and after each save,
    ''' so unsaved edits are discarded and the grid always shows the server's current list.
    ''' </summary>
    Private Sub SetGridDataSource()

        mdsViolationTypes = GetViolationTypes()
        ' Accepting the freshly read rows marks them Unchanged. Without this, every loaded row
        ' would count as Added, and HasChanges or GetChanges would report the whole list as edits.
        mdsViolationTypes.AcceptChanges()
        mData = mdsViolationTypes.Tables(0)
        Me.dgvViolationTypes.DataSource = mData

        mViolationTypeWrapper = New ViolationTypedsWrapper(mdsViolationTypes)

        ' The per-row locks are applied only when data arrived. On an empty list, the new-row
        ' placeholder keeps the grid's default editability.
        If mdsViolationTypes.dtViolationTypes.Rows.Count > 0 Then
            EnableDisableGrid()
        End If

        Me.dgvViolationTypes.Refresh()

    End Sub

    ''' <summary>
    ''' Walks every grid row and sets each editable cell's ReadOnly flag and some cell colors. The
    ''' first matching case wins: View mode locks everything; a user missing Delete or Write rights
    ''' gets existing rows locked but may still fill the new row; a system-defined row allows only
    ''' Active; an in-use row locks Description, Category and Classification but allows the numbers
    ''' and Active; any other row has Description and Category unlocked. The locks live on grid
    ''' cells, so this must run again whenever rows are rebound or reordered.
    ''' </summary>
    Private Sub EnableDisableGrid()
        Dim descriptionCell As New DataGridViewTextBoxCell
        Dim CategoryCell As New DataGridViewComboBoxCell
        Dim ClassificationCell As New DataGridViewComboBoxCell
        Dim sanctionPointsCell As New DataGridViewTextBoxCell
        Dim daysToApplyCell As New DataGridViewTextBoxCell
        Dim sortValueCell As New DataGridViewTextBoxCell
        Dim activeFlagCell As New DataGridViewCheckBoxCell
        Dim systemDefined As String
        Dim IsEditable As Boolean = False

        ' The new-row placeholder is included, so in View mode even the add row is locked.
        For Each theRow As DataGridViewRow In Me.dgvViolationTypes.Rows

            ' Reads the hidden system-defined cell of each row, compared below against "Y".
            systemDefined = theRow.Cells(COL_SYSTEM_DEFINED).Value

            ' Cells are looked up by Heading constants for Description, Category, Classification
            ' and Active. This works because those headings equal the data property names used as
            ' column Names.
            descriptionCell = theRow.Cells(ColNames.DescriptionHeading)
            CategoryCell = theRow.Cells(ColNames.CategoryHeading.ToString)
            ClassificationCell = theRow.Cells(ColNames.classificationHeading)
            sanctionPointsCell = theRow.Cells(ColNames.SanctionPointsDataProperty)
            daysToApplyCell = theRow.Cells(ColNames.DaysToApplyDataProperty)
            sortValueCell = theRow.Cells(ColNames.SortValueDataProperty)
            activeFlagCell = theRow.Cells(ColNames.ActiveFlagHeading)

            'Determine if the grid row is currently in use
            If theRow.Cells("ViolationTypeInUse").FormattedValue = "Y" Then
                ' IsEditable is True for rows the service flags as in use. That case keeps the
                ' identifying fields locked while the sanction, days, sort and active cells stay
                ' open.
                IsEditable = True
            Else
                IsEditable = False
            End If

            If Me.mFormMode = FormModeTypeEnum.View Then
                descriptionCell.ReadOnly = True
                CategoryCell.ReadOnly = True
                ClassificationCell.ReadOnly = True
                sanctionPointsCell.ReadOnly = True
                daysToApplyCell.ReadOnly = True
                sortValueCell.ReadOnly = True
                activeFlagCell.ReadOnly = True

                ' Category and classification combos get a gray background to mark them as not
                ' editable.
                Dim toNotGray As New DataGridViewCellStyle
                toNotGray.BackColor = Color.Gray
                CategoryCell.Style = toNotGray
                ClassificationCell.Style = toNotGray

                'Determine if the grid row is editable or not
            ElseIf WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Delete, FeatureTypeEnum.VendorViolationTypes) = False _
                 OrElse WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.VendorViolationTypes) = False Then

                ' If its a new row it would not have any error so set it as editable to all
                If Not theRow.IsNewRow Then

                    descriptionCell.ReadOnly = True
                    CategoryCell.ReadOnly = True
                    ClassificationCell.ReadOnly = True
                    sanctionPointsCell.ReadOnly = True
                    daysToApplyCell.ReadOnly = True
                    sortValueCell.ReadOnly = True
                    activeFlagCell.ReadOnly = True

                    Dim toNotGray As New DataGridViewCellStyle
                    toNotGray.BackColor = Color.Gray
                    CategoryCell.Style = toNotGray
                    ClassificationCell.Style = toNotGray

                End If
            ElseIf (systemDefined = "Y") Then
                ' Built-in types may only be switched between active and inactive; every other
                ' visible field stays fixed.
                descriptionCell.ReadOnly = True
                CategoryCell.ReadOnly = True
                ClassificationCell.ReadOnly = True
                sanctionPointsCell.ReadOnly = True
                daysToApplyCell.ReadOnly = True
                sortValueCell.ReadOnly = True
                activeFlagCell.ReadOnly = False

                ' Make it look like it's not editable.
                Dim toNotGray As New DataGridViewCellStyle
                toNotGray.BackColor = Color.Gray
                CategoryCell.Style = toNotGray


            ElseIf IsEditable Then
                descriptionCell.ReadOnly = True
                CategoryCell.ReadOnly = True
                ClassificationCell.ReadOnly = True
                sanctionPointsCell.ReadOnly = False
                daysToApplyCell.ReadOnly = False
                sortValueCell.ReadOnly = False
                activeFlagCell.ReadOnly = False

                Dim toNotGray As New DataGridViewCellStyle
                toNotGray.BackColor = Color.Gray
                CategoryCell.Style = toNotGray
            Else
                ' Only Description and Category are set here. The other cells keep whatever
                ' ReadOnly state they already had, which for freshly bound rows is editable unless
                ' View mode applied.
                descriptionCell.ReadOnly = False
                CategoryCell.ReadOnly = False

            End If

        Next theRow

    End Sub

    ''' <summary>
    ''' Fetches the violation types as an XML string, lets DataSetTranslator examine it for a
    ''' reported service exception, and reads it into a new typed dataset. Any schema the XML
    ''' carries is read together with the rows.
    ''' </summary>
    Private Function GetViolationTypes() As dsViolationTypes
        Dim dsViolationTypes As dsViolationTypes
        Dim sXml As String = ServiceInstance.VendorServices.GetViolationTypes()
        Dim dst As New DataSetTranslator

        dst.CheckForException(sXml)

        Dim sr As New StringReader(sXml)

        dsViolationTypes = New WIC.Vendor.dsViolationTypes
        dsViolationTypes.ReadXml(sr)
        Return dsViolationTypes

    End Function

    ''' <summary>
    ''' Same fetch-check-parse sequence as GetViolationTypes, for the classification choices used by
    ''' the Classification combo.
    ''' </summary>
    Private Function GetViolationClassification() As dsViolationClassification

        Dim dsClassification As dsViolationClassification
        Dim sXml As String = ServiceInstance.VendorServices.GetViolationClassificationItems()
        Dim dst As New DataSetTranslator

        dst.CheckForException(sXml)

        Dim sr As New StringReader(sXml)

        dsClassification = New WIC.Utilities.dsViolationClassification
        dsClassification.ReadXml(sr)
        Return dsClassification

    End Function

    ''' <summary>
    ''' Fills the Classification combo with a single-space blank entry followed by each
    ''' classification as text. mData_ColumnChanging also turns a null classification into a single
    ''' space, which matches this blank entry.
    ''' </summary>
    Private Sub LoadViolationClassification(ByVal vColumn As DataGridViewComboBoxColumn)

        Dim dsViolationClassificationItems As dsViolationClassification = GetViolationClassification()

        'Add Blank Option to the ComboBox
        vColumn.Items.Add(" ")

        For Each item As dsViolationClassification.dtViolationClassificationRow In dsViolationClassificationItems.dtViolationClassification.Rows
            vColumn.Items.Add(item.violationClassification.ToString)
        Next item

    End Sub

    ''' <summary>
    ''' Builds an in-memory display/value table for category combos. The blank row shows a space and
    ''' stores "", while Federal and State store their own names.
    ''' </summary>
    Private Sub LoadViolationCategories(ByVal vColumn As DataGridViewComboBoxColumn)

        Dim ViolationTypes As New DataTable()

        ViolationTypes.Columns.Add("CategoryDisplayName")
        ViolationTypes.Columns.Add("CategoryDatabaseValue")

        ViolationTypes.Rows.Add(" ", "")
        ViolationTypes.Rows.Add("Federal", "Federal")
        ViolationTypes.Rows.Add("State", "State")

        vColumn.DataSource = ViolationTypes
        vColumn.DisplayMember = "CategoryDisplayName"
        vColumn.ValueMember = "CategoryDatabaseValue"

    End Sub

    ''' <summary>
    ''' Answers whether a save is worthwhile. A Nothing result from GetChanges means nothing changed
    ''' since the last load; otherwise the detailed comparison decides.
    ''' </summary>
    Private Function DataSetChanged() As Boolean

        Try

            Dim dsTemp As DataSet = mdsViolationTypes.GetChanges()

            If IsNothing(dsTemp) = False Then

                Dim bResult As Boolean = False
                bResult = CheckDatasetChangesInDetail()
                If bResult Then
                    Return True
                Else
                    Return False
                End If

            Else

                Return False

            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Looks at the changed rows only. Any added or deleted row counts at once. A modified row
    ''' counts only if at least one of Description, Category, Classification, SanctionPoints,
    ''' DaysToApply, SortValue or Active differs after trimming. For example, a description edited
    ''' from "Late report" to "Late report " compares equal and is not treated as a change. The loop
    ''' stops at the first difference found.
    ''' </summary>
    Private Function CheckDatasetChangesInDetail() As Boolean
        Dim ViolationTypeID As String
        Dim IsModied As Boolean = False

        Try

            Dim ds As DataSet = mdsViolationTypes.GetChanges()

            ' The changes subset keeps the typed table's name, so it can be looked up by that
            ' name. This method is only reached when GetChanges returned a dataset.
            Dim dTableViolationTypes As DataTable = ds.Tables(mdsViolationTypes.dtViolationTypes.TableName())
            Dim desc, descNew, type, typeNew As String
            Dim classification, classificationNew As String
            Dim sanction, sanctionNew As String
            Dim daysToApply, daysToApplyNew As String
            Dim sortVal, SortValNew As String
            Dim active, activeNew As String
            For Each drViolationType As DataRow In dTableViolationTypes.Rows

                ' Values of a deleted row cannot be read through the Current row version, so
                ' deleted rows are flagged without any value comparison.
                If drViolationType.RowState = DataRowState.Added Then

                    desc = drViolationType(mdsViolationTypes.dtViolationTypes.DescriptionColumn.ColumnName, DataRowVersion.Current).ToString
                    ViolationTypeID = drViolationType(mdsViolationTypes.dtViolationTypes.DescriptionColumn.ColumnName, DataRowVersion.Current).ToString
                    IsModied = True
                    Exit For
                ElseIf drViolationType.RowState = DataRowState.Deleted Then
                    IsModied = True
                    Exit For
                ElseIf drViolationType.RowState = DataRowState.Modified Then
                    ' Each field is read in both its Original and Current row versions and turned
                    ' to text, so a DBNull on either side becomes "" and compares equal to an
                    ' empty string.
                    desc = drViolationType(mdsViolationTypes.dtViolationTypes.DescriptionColumn.ColumnName, DataRowVersion.Original).ToString
                    descNew = drViolationType(mdsViolationTypes.dtViolationTypes.DescriptionColumn.ColumnName, DataRowVersion.Current).ToString
                    type = drViolationType(mdsViolationTypes.dtViolationTypes.CategoryColumn.ColumnName, DataRowVersion.Original).ToString
                    typeNew = drViolationType(mdsViolationTypes.dtViolationTypes.CategoryColumn.ColumnName, DataRowVersion.Current).ToString
                    classification = drViolationType(mdsViolationTypes.dtViolationTypes.ClassificationColumn.ColumnName, DataRowVersion.Original).ToString
                    classificationNew = drViolationType(mdsViolationTypes.dtViolationTypes.ClassificationColumn.ColumnName, DataRowVersion.Current).ToString

                    sanction = drViolationType(mdsViolationTypes.dtViolationTypes.SanctionPointsColumn.ColumnName, DataRowVersion.Original).ToString
                    sanctionNew = drViolationType(mdsViolationTypes.dtViolationTypes.SanctionPointsColumn.ColumnName, DataRowVersion.Current).ToString
                    daysToApply = drViolationType(mdsViolationTypes.dtViolationTypes.DaysToApplyColumn.ColumnName, DataRowVersion.Original).ToString
                    daysToApplyNew = drViolationType(mdsViolationTypes.dtViolationTypes.DaysToApplyColumn.ColumnName, DataRowVersion.Current).ToString
                    sortVal = drViolationType(mdsViolationTypes.dtViolationTypes.SortValueColumn.ColumnName, DataRowVersion.Original).ToString
                    SortValNew = drViolationType(mdsViolationTypes.dtViolationTypes.SortValueColumn.ColumnName, DataRowVersion.Current).ToString
                    active = drViolationType(mdsViolationTypes.dtViolationTypes.ActiveColumn.ColumnName, DataRowVersion.Original).ToString
                    activeNew = drViolationType(mdsViolationTypes.dtViolationTypes.ActiveColumn.ColumnName, DataRowVersion.Current).ToString
                    If Not desc.ToString.Trim.Equals(descNew.ToString.Trim) Then
                        IsModied = True
                        Exit For
                    End If

                    If Not type.ToString.Trim.Equals(typeNew.ToString.Trim) Then
                        IsModied = True
                        Exit For
                    End If
                    If Not classification.ToString.Trim.Equals(classificationNew.ToString.Trim) Then
                        IsModied = True
                        Exit For
                    End If
                    If Not sanction.ToString.Trim.Equals(sanctionNew.ToString.Trim) Then
                        IsModied = True
                        Exit For
                    End If
                    If Not daysToApply.ToString.Trim.Equals(daysToApplyNew.ToString.Trim) Then
                        IsModied = True
                        Exit For
                    End If
                    If Not sortVal.ToString.Trim.Equals(SortValNew.ToString.Trim) Then
                        IsModied = True
                        Exit For
                    End If
                    If Not active.ToString.Trim.Equals(activeNew.ToString.Trim) Then
                        IsModied = True
                        Exit For
                    End If
                End If
            Next drViolationType
            ' Clears the local reference before returning.
            dTableViolationTypes = Nothing
            Return IsModied
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

#Region "Save"

    ''' <summary>
    ''' Validates the grid; if clean, sends only the changed rows to the service and reloads the
    ''' list; otherwise shows every distinct error on its own line and returns False. Exceptions are
    ''' reported through HandleException and also yield the initial True value, so callers then
    ''' proceed as if saved.
    ''' </summary>
    Private Function SaveChanges() As Boolean

        Dim success As Boolean = True

        Try

            Dim resultViolationTypes As dsViolationTypes
            Dim dsViolationTypes As New dsViolationTypes
            Dim ResourceManager As New ResourceManager

            Dim lstErrors As ArrayList = DataIsValid()

            If lstErrors.Count = 0 Then
                ' GetChanges limits the service call to added, modified and deleted rows. The
                ' returned copy is accepted and then discarded along with the wrapper.
                mViolationTypeWrapper.DataSet = SaveViolationTypes(mdsViolationTypes.GetChanges)
                mViolationTypeWrapper.DataSet.AcceptChanges()
                mDataSaved = True
                mViolationTypeWrapper = Nothing
                mdsViolationTypes = Nothing
                ' The reload replaces the dataset and wrapper with the server's state, which also
                ' clears HasChanges before any close prompt.
                SetGridDataSource()
            Else

                Dim sMessage As String = ""

                ' Joins the messages with new lines. For example, two errors "A" and "B" give "A",
                ' a line break, then "B".
                For counter As Int16 = 0 To lstErrors.Count - 1

                    If sMessage.Length > 0 Then
                        sMessage &= vbNewLine
                    End If

                    sMessage &= lstErrors(counter)

                Next counter

                MsgBox(sMessage, MsgBoxStyle.Exclamation, Me.Text)

                success = False

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Cursor = Cursors.Default

        End Try

        Return success

    End Function

    ''' <summary>
    ''' Copies the typed changes into a plain DataSet for the service call, then returns a new typed
    ''' dataset merged from the same changes. The rows returned are the ones sent, not data read
    ''' back from the service.
    ''' </summary>
    Private Function SaveViolationTypes(ByVal ViolationTypeDataset As dsViolationTypes) As dsViolationTypes

        Dim wrkDataSet As DataSet = New DataSet
        Dim dsViolationTypes As dsViolationTypes = New dsViolationTypes

        Try

            wrkDataSet.Merge(ViolationTypeDataset)

            ServiceInstance.VendorServices.SaveViolationTypes(wrkDataSet)

            dsViolationTypes.Merge(ViolationTypeDataset)

            Return dsViolationTypes

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Turns the form mode into the verb used in the access-denied message: Add gives "add", Update
    ''' "edit", View "view", and any other mode "access".
    ''' </summary>
    Private Function RequestedAccessVerb() As String

        If Me.mFormMode = FormModeTypeEnum.Add Then

            Return "add"

        ElseIf Me.mFormMode = FormModeTypeEnum.Update Then

            Return "edit"

        ElseIf Me.mFormMode = FormModeTypeEnum.View Then

            Return "view"

        Else

            Return "access"

        End If

    End Function

    ''' <summary>
    ''' Public check for callers opening the form. It fails with a business warning when the user
    ''' cannot read Vendor data, or cannot write it while the form is in Add or Update mode. In View
    ''' mode it hides Save and succeeds. These checks use the Vendor feature, while the constructor
    ''' and Load check VendorViolationTypes.
    ''' </summary>
    Public Function CheckPreconditionsOK() As Boolean

        ' Assigning to the function name sets the result; every early Exit Function returns
        ' whatever was assigned last.
        CheckPreconditionsOK = False

        Try

            If (Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.Vendor) _
               Or (Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.Vendor) _
               And (Me.mFormMode = FormModeTypeEnum.Add Or Me.mFormMode = FormModeTypeEnum.Update))) Then

                Dim ResourceManager As New ResourceManager
                ' The resource string takes the verb and the form caption as its two placeholders.
                Dim errorMessage As String = String.Format(ResourceManager.GetString(Messages.UnauthorizedUseCaseAccessDenied), RequestedAccessVerb, Me.Text)
                RaiseBusinessException(LevelTypeEnum.ApplicationWarning, errorMessage, "", "")

                Exit Function

            ElseIf Me.mFormMode = FormModeTypeEnum.View Then

                Me.btnSave.Visible = False
                CheckPreconditionsOK = True

                Exit Function

            End If

            CheckPreconditionsOK = True

        Catch ex As Exception

            Throw

        End Try

    End Function

    ''' <summary>
    ''' Checks the grid rather than the dataset and returns a list of distinct messages. It also
    ''' marks each offending cell with the same text. Both loops stop before the last grid row,
    ''' which is taken to be the new-row placeholder. Locked cells are skipped, so data in locked
    ''' cells is never re-checked.
    ''' </summary>
    Private Function DataIsValid() As ArrayList

        Dim errors As New ArrayList
        Dim ErrorMsgDuplicate As String = "Duplicate Violation Type values exist. Each Violation Type value must be unique."

        Dim row, column As Integer
        Dim currentRow, rowIndex, columnIndex, rowID As Integer
        Dim currentRowStates As String
        Dim currentRowCode As String
        Dim message As String

        Dim currentCategory, currentClassification As String
        Dim currentDesc As String
        Dim previousCategory, previousClassification As String
        Dim previousDesc As String
        Dim currentCategoryCode As String
        Dim currentCategoryDisplay As String
        Dim currentSanctionPoints As Integer
        Dim daysToApply As Integer

        Try

            ' Clears framework error highlighting and every cell's ErrorText first, so marks from
            ' an earlier failed save do not linger.
            Me.dgvViolationTypes.ClearHalo()

            For row = 0 To Me.dgvViolationTypes.RowCount - 1
                For column = 0 To Me.dgvViolationTypes.ColumnCount - 1
                    Me.dgvViolationTypes.Item(column, row).ErrorText = Nothing
                Next
            Next

            ' Compares each data row's Description with every later data row's, ignoring the new
            ' row. For example, with 4 grid rows (3 data rows plus the new row), rowIndex runs 0
            ' to 1 and rowID runs up to 2, covering the pairs (0,1), (0,2) and (1,2). The match is
            ' exact and case-sensitive, and both rows of a duplicate pair get the error text.
            For rowIndex = 0 To Me.dgvViolationTypes.RowCount - 3

                For rowID = rowIndex + 1 To Me.dgvViolationTypes.RowCount - 2
                    If Me.dgvViolationTypes.Item("Description", rowIndex).Value.ToString = Me.dgvViolationTypes.Item("Description", rowID).Value.ToString Then
                        ' IndexOf keeps each message in the list once, however many rows trigger
                        ' it, while every bad cell still gets its own ErrorText.
                        If errors.IndexOf(ErrorMsgDuplicate) < 0 Then
                            errors.Add(ErrorMsgDuplicate)
                        End If
                        Me.dgvViolationTypes.Item("Description", rowIndex).ErrorText = ErrorMsgDuplicate
                        Me.dgvViolationTypes.Item("Description", rowID).ErrorText = ErrorMsgDuplicate
                    End If
                Next

            Next

            For rowIndex = 0 To dgvViolationTypes.RowCount - 2

                If Me.dgvViolationTypes.Rows(rowIndex).Cells("Description").ReadOnly = False Then
                    If Me.dgvViolationTypes.Rows(rowIndex).Cells("Description").Value.ToString.Trim = "" Then
                        If errors.IndexOf("An entry is required for the Description") < 0 Then
                            errors.Add("An entry is required for the Description")
                        End If
                        Me.dgvViolationTypes.Rows(rowIndex).Cells("Description").ErrorText = "An entry is required for the Description"
                    End If
                End If

                If Me.dgvViolationTypes.Rows(rowIndex).Cells("Category").ReadOnly = False Then
                    If Me.dgvViolationTypes.Rows(rowIndex).Cells("Category").Value.ToString.Trim = "" Then
                        If errors.IndexOf("An entry is required for the Federal/State.") < 0 Then
                            errors.Add("An entry is required for the Federal/State.")
                        End If
                        Me.dgvViolationTypes.Rows(rowIndex).Cells("Category").ErrorText = "An entry is required for the Federal/State."
                    End If
                End If

                ' Blank sanction points are allowed. A non-numeric value is reported, and a
                ' numeric value is rejected only below zero, so 0 passes this check.
                If Me.dgvViolationTypes.Rows(rowIndex).Cells("SanctionPoints").ReadOnly = False Then
                    If Me.dgvViolationTypes.Rows(rowIndex).Cells("SanctionPoints").Value.ToString.Trim <> "" Then
                        If Not IsNumeric(Me.dgvViolationTypes.Rows(rowIndex).Cells("SanctionPoints").Value.ToString) Then
                            If errors.IndexOf("Sanction Points are not numeric") < 0 Then
                                errors.Add("Sanction Points are not numeric")
                            End If
                            Me.dgvViolationTypes.Rows(rowIndex).Cells("SanctionPoints").ErrorText = "Sanction Points are not numeric"
                        ElseIf CInt(Me.dgvViolationTypes.Rows(rowIndex).Cells("SanctionPoints").Value.ToString) < 0 Then
                            If errors.IndexOf("Sanction Points should be greater than zero") < 0 Then
                                errors.Add("Sanction Points should be greater than zero")
                            End If
                            Me.dgvViolationTypes.Rows(rowIndex).Cells("SanctionPoints").ErrorText = "Sanction Points should be greater than zero"
                        End If
                    End If
                End If

                ' Same rules as sanction points: blank is allowed, non-numeric fails, and only
                ' negative numbers fail the range check.
                If Me.dgvViolationTypes.Rows(rowIndex).Cells("DaysToApply").ReadOnly = False Then
                    If Me.dgvViolationTypes.Rows(rowIndex).Cells("DaysToApply").Value.ToString.Trim <> "" Then
                        If Not IsNumeric(Me.dgvViolationTypes.Rows(rowIndex).Cells("DaysToApply").Value.ToString) Then
                            If errors.IndexOf("Days to Apply are not numeric") < 0 Then
                                errors.Add("Days to Apply are not numeric")
                            End If
                            Me.dgvViolationTypes.Rows(rowIndex).Cells("DaysToApply").ErrorText = "Days to Apply are not numeric"
                        ElseIf CInt(Me.dgvViolationTypes.Rows(rowIndex).Cells("DaysToApply").Value.ToString) < 0 Then
                            If errors.IndexOf("Days to Apply should be greater than zero") < 0 Then
                                errors.Add("Days to Apply should be greater than zero")
                            End If
                            Me.dgvViolationTypes.Rows(rowIndex).Cells("DaysToApply").ErrorText = "Days to Apply should be greater than zero"
                        End If
                    End If
                End If

                ' Sort value is the one numeric field that must be filled, and like the others it
                ' fails only when non-numeric or below zero.
                If Me.dgvViolationTypes.Rows(rowIndex).Cells("SortValue").ReadOnly = False Then
                    If Me.dgvViolationTypes.Rows(rowIndex).Cells("SortValue").Value.ToString.Trim = "" Then
                        If errors.IndexOf("An entry is required for the Sort Value") < 0 Then
                            errors.Add("An entry is required for the Sort Value")
                        End If
                        Me.dgvViolationTypes.Rows(rowIndex).Cells("SortValue").ErrorText = "An entry is required for the Sort Value"
                    ElseIf Not IsNumeric(Me.dgvViolationTypes.Rows(rowIndex).Cells("SortValue").Value.ToString) Then
                        If errors.IndexOf("Sort Value is not numeric") < 0 Then
                            errors.Add("Sort Value is not numeric")
                        End If
                        Me.dgvViolationTypes.Rows(rowIndex).Cells("SortValue").ErrorText = "Sort Value is not numeric"
                    ElseIf CInt(Me.dgvViolationTypes.Rows(rowIndex).Cells("SortValue").Value.ToString) < 0 Then
                        If errors.IndexOf("Sort Value should be greater than zero") < 0 Then
                            errors.Add("Sort Value should be greater than zero")
                        End If
                        Me.dgvViolationTypes.Rows(rowIndex).Cells("SortValue").ErrorText = "Sort Value should be greater than zero"
                    End If
                End If

                'Validation is required in the Sanction Points and Days to Apply.  
                'If the Days to Apply has a value greater then 0 then the Sanction Points are required and vice versa. 
                If Me.dgvViolationTypes.Rows(rowIndex).Cells("SanctionPoints").ReadOnly = False Then

                    ' Sanction points and days to apply must be set together. For example, 5
                    ' points with blank or 0 days marks DaysToApply, and 30 days with blank or 0
                    ' points marks SanctionPoints. Both checks sit inside the SanctionPoints
                    ' read-only test, so rows with locked sanction points skip the pairing.
                    If IsNumeric(Me.dgvViolationTypes.Rows(rowIndex).Cells("SanctionPoints").Value.ToString) AndAlso Me.dgvViolationTypes.Rows(rowIndex).Cells("SanctionPoints").Value > 0 Then
                        If Me.dgvViolationTypes.Rows(rowIndex).Cells("DaysToApply").Value.ToString = "" OrElse Me.dgvViolationTypes.Rows(rowIndex).Cells("DaysToApply").Value = 0 Then
                            message = "An entry is required for the Days to Apply when the Sanction Points are greater than zero"
                            If errors.IndexOf(message) < 0 Then
                                errors.Add(message)
                            End If
                            Me.dgvViolationTypes.Rows(rowIndex).Cells("DaysToApply").ErrorText = message
                        End If
                    End If

                    If IsNumeric(Me.dgvViolationTypes.Rows(rowIndex).Cells("DaysToApply").Value.ToString) AndAlso Me.dgvViolationTypes.Rows(rowIndex).Cells("DaysToApply").Value > 0 Then
                        If Me.dgvViolationTypes.Rows(rowIndex).Cells("SanctionPoints").Value.ToString = "" OrElse Me.dgvViolationTypes.Rows(rowIndex).Cells("SanctionPoints").Value = 0 Then
                            message = "An entry is required for the Sanction Points when the Days to Apply are greater than zero"
                            If errors.IndexOf(message) < 0 Then
                                errors.Add(message)
                            End If
                            Me.dgvViolationTypes.Rows(rowIndex).Cells("SanctionPoints").ErrorText = message
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Throw
        End Try

        Return errors

    End Function

    ''' <summary>
    ''' Returns the smallest value at or above proposedValue that no other row uses as a sort value.
    ''' Zero and blank values in other rows are ignored. For example, if other rows use 1, 2, 3 and
    ''' 5, a proposal of 2 returns 4 and a proposal of 5 returns 6. The row being edited is
    ''' excluded, so it can keep its own value.
    ''' </summary>
    Private Function GetNextAvailableSortValue(ByVal proposedValue As Integer, ByVal rowIndex As Integer) As Integer

        Dim nextAvailableValue As Integer = 0

        Try

            Dim usedSortValues As New List(Of Integer)

            For Each theRow As DataGridViewRow In Me.dgvViolationTypes.Rows
                If theRow.Index <> rowIndex Then
                    If theRow.Cells(ColNames.SortValueDataProperty).Value IsNot Nothing AndAlso theRow.Cells(ColNames.SortValueDataProperty).Value.ToString <> "" Then
                        ' Values are parsed as integers, so a non-numeric sort value in another
                        ' row throws here. That exception reaches the caller.
                        If Integer.Parse(theRow.Cells(ColNames.SortValueDataProperty).Value) <> 0 Then
                            usedSortValues.Add(Int(theRow.Cells(ColNames.SortValueDataProperty).Value))
                        End If
                    End If
                End If
            Next

            Dim NextFound As Boolean = False
            If usedSortValues.Count > 0 Then
                ' The loop ends because the list is finite and the proposal increases by one each
                ' time.
                While Not NextFound
                    If usedSortValues.Contains(proposedValue) Then
                        proposedValue += 1
                    Else
                        nextAvailableValue = proposedValue
                        NextFound = True
                    End If
                End While
            Else
                nextAvailableValue = proposedValue
            End If

        Catch ex As Exception
            Throw
        End Try

        Return nextAvailableValue

    End Function

    ''' <summary>
    ''' Deletes the row of the first selected cell after a series of refusals: missing delete rights
    ''' on a saved row, a system-defined row, an in-use row, or a type the service reports as
    ''' assigned to a vendor. Only after all of these does it ask for confirmation. The delete is
    ''' marked on the bound DataRow, so it reaches the service on the next save.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If dgvViolationTypes.SelectedCells.Count > 0 Then
            Dim rowToDelete As Int32
            Dim newRow As Boolean = False
            Dim systemDefined As Boolean = False
            Dim category As String
            Dim vTypeId As String
            Dim isAssigned As String
            Dim bisAssigned As Boolean = False
            Dim inUse As Boolean = False
            rowToDelete = dgvViolationTypes.SelectedCells(0).RowIndex

            If dgvViolationTypes.Rows(rowToDelete).Cells(COL_SYSTEM_DEFINED).Value = "Y" Then
                systemDefined = True
            End If

            If dgvViolationTypes.Rows(rowToDelete).Cells("ViolationTypeInUse").Value = "Y" Then
                inUse = True
            End If


            ' disallow deletion of in use violation types
            Dim existing As Boolean = False
            ' A negative ID marks a row added in this session and not yet saved (see
            ' mData_ColumnChanging). Such rows may be removed without Delete rights.
            If IsNumeric(dgvViolationTypes.Rows(rowToDelete).Cells("ViolationTypeID").Value) Then
                If dgvViolationTypes.Rows(rowToDelete).Cells("ViolationTypeID").Value < 0 Then
                    existing = True
                End If
            End If


            ' The rule checks apply only above the last grid row, which holds the new-row
            ' placeholder.
            If rowToDelete <> Me.dgvViolationTypes.RowCount - 1 Then

                ' If don't have delete permission and the row is not new
                If Not existing And Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Delete, FeatureTypeEnum.VendorViolationTypes) Then
                    MsgBox("You do not have sufficient permission to delete Violation Type entries. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                ElseIf systemDefined Then
                    MsgBox("The Violation Type is system defined and cannot be deleted.", MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                ElseIf inUse Then
                    MsgBox("The Violation type is in use and cannot be deleted.", MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                ElseIf rowToDelete = Me.dgvViolationTypes.RowCount - 1 And Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.VendorViolationTypes) Then
                    MsgBox("You do not have sufficient permission to add Violation Type entries. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                ElseIf rowToDelete < Me.dgvViolationTypes.RowCount - 1 And Not existing And Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Delete, FeatureTypeEnum.VendorViolationTypes) Then
                    MsgBox("You do not have sufficient permission to edit Violation Type entries. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End If
            End If


            ' Selecting the placeholder row deletes nothing; the checks above are skipped for it
            ' because it is the last row.
            If Me.dgvViolationTypes.Rows(rowToDelete).IsNewRow Then
                newRow = True
                Exit Sub
            End If

            ' The row's ID and category are sent to the service, which returns its answer as XML.
            ' FromXMLToObject turns that back into a Boolean.
            vTypeId = dgvViolationTypes.Rows(rowToDelete).Cells("ViolationTypeID").Value()
            category = dgvViolationTypes.Rows(rowToDelete).Cells("Category").Value()
            'Determine if this violation type is currently in use by any vendor currently in the database
            isAssigned = ServiceInstance.VendorServices().ViolationIsAssigned(category, vTypeId)
            bisAssigned = CType(Utilities.FromXMLToObject(isAssigned, bisAssigned.GetType), Boolean)

            If bisAssigned Then
                MsgBox("This Violation Type is in use and cannot be deleted.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' The second button (No) is the default, so pressing Enter does not delete.
            If MessageBox.Show("Are you sure you want to delete the selected Violation Type?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then

                Exit Sub

            Else

                ' The bound row is deleted, as the .NET Framework's Remove of a bound row does (Mono's takes the grid's row
                ' alone and leaves the table's, so nothing was deleted), with no current cell: Mono moves a current cell
                ' left on the last row into the new row and adds a blank row to the table (OK: 'SortValue ... is DBNull').
                Dim deleted As DataRowView = CType(Me.dgvViolationTypes.Rows(rowToDelete).DataBoundItem, DataRowView)
                Me.dgvViolationTypes.CurrentCell = Nothing
                deleted.Delete()
                Me.dgvViolationTypes.EndEdit(DataGridViewDataErrorContexts.RowDeletion)

            End If

        End If

    End Sub

#End Region

#Region "Event Handlers"

#Region "Data grid Event"

    ''' <summary>
    ''' After an edit, clears any error text left on that cell by a failed validation. If the row is
    ''' dirty, it commits the grid edit and ends the DataRowView edit, so the change reaches the
    ''' table and shows up in HasChanges and GetChanges before any save or close.
    ''' </summary>
    Private Sub dgvViolationTypes_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvViolationTypes.CellEndEdit

        Try

            Dim currentCell As DataGridViewCell

            currentCell = dgvViolationTypes.Item(e.ColumnIndex, e.RowIndex)
            If dgvViolationTypes.Item(e.ColumnIndex, e.RowIndex).ErrorText <> String.Empty Then
                currentCell.ErrorText = String.Empty
            Else
                Dim ViolationTypeID As String
                Dim category As String
                ViolationTypeID = dgvViolationTypes.Rows(e.RowIndex).Cells("ViolationTypeID").Value
                category = dgvViolationTypes.Rows(e.RowIndex).Cells("OriginalCategory").Value

            End If

            ' Without ending the row view's edit, the table would hold the value only as a
            ' proposed version, and a save might send the row unchanged.
            If Me.dgvViolationTypes.IsCurrentRowDirty Then
                Me.dgvViolationTypes.EndEdit(DataGridViewDataErrorContexts.Commit)
                If Not Me.dgvViolationTypes.CurrentRow Is Nothing AndAlso Not Me.dgvViolationTypes.CurrentRow.DataBoundItem Is Nothing Then
                    CType(Me.dgvViolationTypes.CurrentRow.DataBoundItem, DataRowView).EndEdit()
                End If
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Runs on every committed cell value. For SortValue it bumps a non-zero value to the next one
    ''' not used by another row. For a category change, or a row whose ID is still empty, it gives
    ''' the row an ID that is unique within its category.
    ''' </summary>
    Private Sub dgvViolationTypes_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvViolationTypes.CellValueChanged

        If dgvViolationTypes.Columns(e.ColumnIndex).Name = ColNames.SortValueDataProperty Then
            Dim currentCell As DataGridViewCell

            currentCell = dgvViolationTypes.Rows(e.RowIndex).Cells(e.ColumnIndex)

            ' Integer.Parse throws on a blank or non-numeric sort value; the key filter on this
            ' column lets only digits be typed.
            If Integer.Parse(currentCell.Value) <> 0 Then
                currentCell.Value = GetNextAvailableSortValue(Int(currentCell.Value), e.RowIndex)
            End If

        End If

        ' Runs for a change of Category, and for any row whose ID is still empty.
        If dgvViolationTypes.Columns(e.ColumnIndex).Name = ColNames.CategoryDataProperty Or dgvViolationTypes.CurrentRow.Cells("ViolationTypeID").Value = "" Then

            Dim cat As String = Me.dgvViolationTypes.Item("Category", e.RowIndex).Value.ToString
            Dim foundFlag As DataRow()
            Dim vTypeID As String = Me.dgvViolationTypes.Item("ViolationTypeID", e.RowIndex).Value.ToString

            ' Finds rows with the same category and ID, building the filter text from the cell
            ' values. A quote in either value would break the filter expression.
            foundFlag = Me.mData.Select("Category = '" & cat & "' AND ViolationTypeID = '" & vTypeID & "'")

            'if foundFlag is null or empty then set intSuccessfulFinds = 0, else 1
            Dim intSuccessfulFinds As Integer
            If foundFlag Is Nothing = False AndAlso foundFlag.Length > 0 Then
                intSuccessfulFinds = 1
            Else
                intSuccessfulFinds = 0
            End If

            ' When the category and ID pair already exists and the ID is set, the row moves to one
            ' past the highest numeric ID in that category. The start is current ID + 1, raised
            ' whenever a row in the category holds an equal or higher ID. For example, with
            ' current ID 3 and Federal IDs 3, 5 and 7, scanning in table order gives 4, then 6,
            ' then 8, so 8 is assigned. Deleted rows are skipped.
            If intSuccessfulFinds <> 0 And dgvViolationTypes.CurrentRow.Cells("ViolationTypeID").Value <> "" Then 'the row is a used entry.
                Dim unusedID As Integer = 0
                Dim currentRowID As String = Me.dgvViolationTypes.Item("ViolationTypeID", e.RowIndex).Value.ToString

                If IsNumeric(currentRowID) Then
                    unusedID = CDbl(currentRowID) + 1
                End If

                For ID As Integer = 0 To mData.Rows.Count - 1
                    If Me.mData.Rows(ID).RowState <> DataRowState.Deleted Then
                        If IsNumeric(Me.mData.Rows(ID).Item("ViolationTypeID")) Then
                            If Me.mData.Rows(ID).Item("Category") = cat Then
                                If Me.mData.Rows(ID).Item("ViolationTypeID") >= unusedID Then
                                    unusedID = Me.mData.Rows(ID).Item("ViolationTypeID") + 1
                                End If
                            End If
                        End If
                    End If
                Next
                Me.dgvViolationTypes.Item("ViolationTypeID", e.RowIndex).Value = unusedID
            End If

            'if there isn't a row in the database with this Category, then it should get a new ID number.
            If foundFlag IsNot Nothing AndAlso foundFlag.Length = 0 AndAlso dgvViolationTypes.CurrentRow.Cells("ViolationTypeID").Value = "" Then
                Dim unusedID As Integer = -1
                foundFlag = Me.mData.Select("Category = '" & cat & "' AND ViolationTypeID = '-1'")

                While foundFlag.Length > 0 And unusedID > -10000
                    unusedID -= 1
                    foundFlag = Me.mData.Select("Category = '" & cat & "' AND ViolationTypeID = '" & unusedID.ToString & "'")
                End While
                If foundFlag.Length = 0 Then
                    Me.dgvViolationTypes.Item("ViolationTypeID", e.RowIndex).Value = unusedID
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Handles grid binding errors. Invalid-value errors from the combo cells are let through
    ''' unchanged. Commit errors and violations of the unique (ViolationTypeID, Category) key are
    ''' cancelled, which keeps the bad value in the editor instead of raising it further.
    ''' </summary>
    Private Sub dgvViolationTypes_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvViolationTypes.DataError
        If e.Exception IsNot Nothing AndAlso (e.Exception.ToString = "DataGridViewComboBoxCell value is not valid." Or e.Exception.ToString = "System.ArgumentException: DataGridViewComboBoxCell value is not valid.") Then
            e.Cancel = False
        End If

        ' AndAlso binds tighter than OrElse, so this reads as (exception present and context is
        ' Commit) OrElse (the message names the unique key).
        If e.Exception IsNot Nothing AndAlso e.Context = DataGridViewDataErrorContexts.Commit OrElse InStr(e.Exception.ToString, "Column 'ViolationTypeID, Category' is constrained to be unique.") > 0 Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Editing controls are reused between cells, so the key filter is removed first and then added
    ''' back only for column indexes 4 and 5, which are DaysToApply and SortValue in SetupGrid's
    ''' order. This keeps the handler from being attached twice or staying on other columns.
    ''' </summary>
    Private Sub dgvViolationTypes_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvViolationTypes.EditingControlShowing

        RemoveHandler e.Control.KeyPress, AddressOf TextBox_KeyPress
        If dgvViolationTypes.CurrentCell.ColumnIndex = 4 And Not e.Control Is Nothing Then
            AddHandler e.Control.KeyPress, AddressOf TextBox_KeyPress
        ElseIf dgvViolationTypes.CurrentCell.ColumnIndex = 5 And Not e.Control Is Nothing Then
            AddHandler e.Control.KeyPress, AddressOf TextBox_KeyPress
        End If

    End Sub

    ''' <summary>
    ''' Sorting reorders the rows, so the per-row read-only flags and colors are applied again.
    ''' </summary>
    Private Sub dgvViolationTypes_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvViolationTypes.Sorted
        Me.EnableDisableGrid()
    End Sub

    ''' <summary>
    ''' Blocks every key that is neither a digit nor a control key. Backspace still works, while a
    ''' minus sign or decimal point cannot be typed.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Delete is available only while some cell is selected, since btnDelete_Click deletes the row
    ''' of the first selected cell.
    ''' </summary>
    Private Sub dgvViolationTypes_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvViolationTypes.SelectionChanged
        If dgvViolationTypes.SelectedCells.Count > 0 Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If
    End Sub

#Region "Grid Sorting"

    ''' <summary>
    ''' Marks every comparison as handled without setting SortResult.
    ''' </summary>
    Private Sub dgvViolationTypes_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles dgvViolationTypes.SortCompare
        e.Handled = True
    End Sub

#End Region

#End Region

#Region "Table Event"

    ''' <summary>
    ''' Replaces a null or DBNull written to the bound table with a column-specific default.
    ''' Description becomes "", Active becomes "Y", Category and Classification become a single
    ''' space, and the numeric fields become DBNull. A missing ViolationTypeID becomes minus the
    ''' grid's row count, so with 5 grid rows the new row gets -5. The negative value is what
    ''' btnDelete_Click and CellValueChanged treat as unsaved.
    ''' </summary>
    Private Sub mData_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles mData.ColumnChanging
        If e.ProposedValue Is Nothing OrElse TypeOf e.ProposedValue Is System.DBNull Then
            With Me.mdsViolationTypes.dtViolationTypes
                Select Case e.Column.ColumnName
                    Case .DescriptionColumn.ColumnName
                        e.ProposedValue = ""
                    Case .SanctionPointsColumn.ColumnName
                        e.ProposedValue = DBNull.Value
                    Case .DaysToApplyColumn.ColumnName
                        e.ProposedValue = DBNull.Value
                    Case .ActiveColumn.ColumnName
                        e.ProposedValue = "Y"
                    Case .ViolationTypeIDColumn.ColumnName
                        e.ProposedValue = -1 * Me.dgvViolationTypes.RowCount
                    Case .CategoryColumn.ColumnName
                        e.ProposedValue = " "
                    Case .ClassificationColumn.ColumnName
                        e.ProposedValue = " "
                    Case Else
                        e.ProposedValue = DBNull.Value
                End Select
            End With
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Goes through normal closing, so unsaved changes still trigger the save prompt in
    ''' FormClosing.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Builds the designer controls first, then raises a business warning if the user may not read
    ''' violation types. This check runs at construction, before Load sets up the grid.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.VendorViolationTypes) Then
            Dim rm As New ResourceManager
            Dim errorMessage As String = String.Format(rm.GetString(Messages.UnauthorizedUseCaseAccessDenied), "view", "Violation Type Details")
            RaiseBusinessException(LevelTypeEnum.ApplicationWarning, errorMessage, "", "")
        End If

    End Sub

    ''' <summary>
    ''' After a resize, column 1 (Category in SetupGrid's order) takes the form width minus the
    ''' 468-pixel description width and a 25-pixel margin. For example, a 900-pixel-wide form gives
    ''' it 407 pixels.
    ''' </summary>
    Private Sub frmViolationTypes_ResizeEnd(sender As System.Object, e As System.EventArgs) Handles MyBase.ResizeEnd
        If Me.dgvViolationTypes.Columns.Count > 0 Then
            Me.dgvViolationTypes.Columns(1).Width = Me.Size.Width - 468 - 25
        End If
    End Sub

End Class
