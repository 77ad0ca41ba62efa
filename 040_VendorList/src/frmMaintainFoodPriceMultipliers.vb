' Maintains food price multipliers as a grid of pairs: a primary item, a multiplier and a
' secondary item, picked either by food distribution item or by UPC according to the price survey
' setting. The form's Load runs LoadData, which fetches categories, existing multipliers and the
' item list from the food instrument service, and then InitializeControls, which hides the raw
' bound columns and shows drop-down and text edit columns tied to them. While the user edits,
' DropDownPopulate narrows each drop-down to items not yet used, DropDownEditComplete copies
' category and state code from the chosen item, and mHasChanges records the edit. Verify checks
' all rows before a category switch or a save, CrossCheckDB may ask the user to confirm, and
' btnOK_Click sends every row to the service as one data set.
Option Explicit On

Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Windows
Imports WIC.Windows.Common
Imports WIC.FoodInstruments
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.LocalCache
Imports WIC.Security

Public Class frmMaintainFoodPriceMultipliers
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Column and table names shared by the grid, the service data set and the item list.
    ''' ParentFoodItemDescription and ParentUPCDescription both resolve to "Description", so either
    ''' mode reads the same display column from FoodItem.
    ''' </summary>
    Private Class dgvCols
        Public Const BaseFoodCategoryTable As String = "BaseFoodCategory"
        Public Const BaseFoodCategoryID As String = "BaseFoodCategoryID"
        Public Const BaseFoodCategoryDescription As String = "BaseFoodCategoryDescription"
        Public Const ChildDescription As String = "ChildDescription"
        Public Const ChildFoodItemID As String = "ChildDistributionItemID"
        Public Const ChildUPCCode As String = "ChildUPCCode"
        Public Const DeleteButton As String = "DeleteButton"
        Public Const FoodItemTable As String = "FoodDistributionItem"
        Public Const FoodItemPriceMultiplierTable As String = "FoodDistributionItemMultiplier"
        Public Const Multiplier As String = "Multiplier"
        Public Const ParentDescription As String = "ParentDescription"
        Public Const ParentFoodItemID As String = "DistributionItemID"
        Public Const ParentFoodItemDescription As String = "Description"
        Public Const ParentUPCCode As String = "UPCCode"
        Public Const ParentUPCDescription As String = "Description"
        Public Const StateCode As String = "StateCode"
        Public Const UPCPriceMultiplierTable As String = "EBTAuthorizedUPCPriceMultiplier"
        Public Const UPCItemTable As String = "EBTAuthorizedUPC"
        ''' <summary>
        ''' The edit column names are written in upper case because the grid handlers compare them
        ''' with column names passed through ToUpper; a mixed-case value here would never match.
        ''' </summary>
        Public Const Edit_Parent As String = "EDIT_PARENT"
        Public Const Edit_Multiplier As String = "EDIT_MULTIPLIER"
        Public Const Edit_Child As String = "EDIT_CHILD"
    End Class
    ''' <summary>
    ''' Converted to the text "0", this becomes the ID of the "ALL" category row that LoadData
    ''' places at index 0 of the category list.
    ''' </summary>
    Const DefaultItemID As Integer = 0
    Const ColumnEditDropDowns As Integer = 2
    ''' <summary>
    ''' CheckMultiplier passes this range to the key-press validator, and InitializeControls gives
    ''' the format to the multiplier edit column, so values show with two decimals.
    ''' </summary>
    Const MultiplierMinValue As Double = 0
    Const MultiplierMaxValue As Double = 10
    Const MultiplierFormat As String = "0.00"
    ''' <summary>
    ''' Fixed pixel widths of the multiplier and delete columns; DropDownWidth splits what is left
    ''' of the grid between the two item drop-downs.
    ''' </summary>
    Const MultiplierWidth As Integer = 75
    Const DeleteWidth As Integer = 50


    ''' <summary>
    ''' Set once by the constructor from the staff member's permission level; it decides which cells
    ''' are read-only, whether delete is allowed and whether btnOK_Click saves anything.
    ''' </summary>
    Private mMode As WIC.Windows.Common.FormModeTypeEnum
    ''' <summary>
    ''' Held as Object so that Nothing means the setting has not been read yet; the two properties
    ''' below fill both fields together and keep them opposite.
    ''' </summary>
    Private mUsePriceSurveyByDistributionItem As Object = Nothing
    Private mUsePriceSurveyByUPC As Object = Nothing
    ''' <summary>
    ''' mFoodItem is the full item list, with a blank row at index 0, and feeds every item
    ''' drop-down; mMultiplier is the multiplier table that LoadData merges into the grid.
    ''' </summary>
    Private mFoodItem As DataTable = Nothing
    Private mMultiplier As DataTable = Nothing
    ''' <summary>
    ''' Set by a deletion or by a value change in any edit column, and cleared only after a
    ''' successful save; it gates CrossCheckDB, the save itself and the save prompt on closing.
    ''' </summary>
    Private mHasChanges As Boolean = False
    ''' <summary>
    ''' Integer.MinValue marks that RefreshGrid has not yet recorded a category index, so its first
    ''' run records the index without verifying any rows.
    ''' </summary>
    Private mLastCategoryIndex As Integer = Integer.MinValue

    Private ReadOnly Property DropDownWidth() As Integer
        Get
            ' Half of the grid width left after the multiplier and delete columns and one and a
            ' quarter scroll bar widths. For a 600-pixel grid and a 17-pixel scroll bar: 600 - 75
            ' - 50 - 21.25 = 453.75, halved to 226.875, which CInt rounds to 227.
            Return CInt((dgvMultipliers.Width - MultiplierWidth - DeleteWidth - (1.25 * SystemInformation.VerticalScrollBarWidth)) / 2)
        End Get
    End Property

    Private Property UsePriceSurveyByDistributionItem() As Boolean
        Get
            Try
                ' The business rule is read only on first use, and the UPC flag is derived from it
                ' at the same time, so the two flags stay opposite.
                If mUsePriceSurveyByDistributionItem Is Nothing Then
                    mUsePriceSurveyByDistributionItem = Not BusinessRules.GetIsPriceSurveyByUPC()
                    mUsePriceSurveyByUPC = Not mUsePriceSurveyByDistributionItem
                End If
            Catch ex As Exception
                ' If the rule cannot be read, the form falls back to distribution item mode
                ' instead of leaving both flags unset.
                mUsePriceSurveyByDistributionItem = True
                mUsePriceSurveyByUPC = False
            End Try

            Return CBool(mUsePriceSurveyByDistributionItem)
        End Get
        Set(ByVal value As Boolean)
            ' Setting either property also sets the other to the opposite value, which keeps the
            ' lazy getters from reading the rule afterwards.
            mUsePriceSurveyByDistributionItem = value
            mUsePriceSurveyByUPC = Not value
        End Set
    End Property

    Private Property UsePriceSurveyByUPC() As Boolean
        Get
            Try
                ' Same lazy read as UsePriceSurveyByDistributionItem seen from the UPC side;
                ' whichever property is read first fills both fields.
                If mUsePriceSurveyByUPC Is Nothing Then
                    mUsePriceSurveyByUPC = BusinessRules.GetIsPriceSurveyByUPC()
                    mUsePriceSurveyByDistributionItem = Not mUsePriceSurveyByUPC
                End If
            Catch ex As Exception
                mUsePriceSurveyByDistributionItem = True
                mUsePriceSurveyByUPC = False
            End Try

            Return CBool(mUsePriceSurveyByUPC)
        End Get
        Set(ByVal value As Boolean)
            mUsePriceSurveyByUPC = value
            mUsePriceSurveyByDistributionItem = Not value
        End Set
    End Property

    Public Property FoodItem() As DataTable
        Get
            Return mFoodItem
        End Get
        Set(ByVal value As DataTable)
            ' Puts a blank row at index 0 of the item list so each drop-down offers an empty
            ' choice. The layout of that row depends on whether the table has a DistributionItemID
            ' or a UPCCode column; a table with neither, or Nothing, is stored unchanged. The
            ' blank row's ID of 0 is why Verify, DropDownPopulate and DropDownEditComplete treat
            ' the text "0" the same as no selection.
            If value IsNot Nothing Then
                If value.Columns.Contains("DistributionItemID") Then
                    Dim dr As DataRow = value.NewRow
                    dr("DistributionItemID") = 0    'Value might need changed depending on database
                    dr("Description") = ""
                    dr("BaseFoodCategoryID") = ""
                    value.Rows.InsertAt(dr, 0)
                ElseIf value.Columns.Contains("UPCCode") Then
                    Dim dr As DataRow = value.NewRow
                    dr("UPCCode") = 0    'Value might need changed depending on database
                    dr("Description") = ""
                    dr("BaseFoodCategoryID") = ""
                    dr("StateCode") = ""
                    value.Rows.InsertAt(dr, 0)
                End If
            End If
            mFoodItem = value
        End Set
    End Property

    Public Property Multiplier() As DataTable
        Get
            Return mMultiplier
        End Get
        Set(ByVal value As DataTable)
            mMultiplier = value
        End Set
    End Property

    Private Property Mode() As FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal value As FormModeTypeEnum)
            mMode = value
        End Set
    End Property

    Public Sub New(ByVal FormIcon As Icon, ByVal FormTitle As String, Optional ByVal bUsePriceSurveyByDistributionItem As Boolean = False, Optional ByVal bUsePriceSurveyByUPC As Boolean = False)

        InitializeComponent()
        ' Both item columns get the value combo box cell type before any row exists, so rows added
        ' later by the merge or by the user use that cell type.
        EDIT_PARENT.CellTemplate = New WIC.Windows.Common.DataGridViewValueComboBoxCell
        EDIT_CHILD.CellTemplate = New WIC.Windows.Common.DataGridViewValueComboBoxCell
        ' A Nothing icon passes through the null-conditional call as Nothing instead of throwing.
        Me.Icon = CType(FormIcon?.Clone(), Icon)
        Me.Text = FormTitle

        ' Permissions are checked only in distribution item mode, from the widest level down, so a
        ' user holding several levels gets the first one matched.
        If bUsePriceSurveyByDistributionItem Then
            UsePriceSurveyByDistributionItem = bUsePriceSurveyByDistributionItem

            ' System maintenance permission gives AddMode, Edit gives UpdateMode; both allow new
            ' rows, but InitializeControls later locks loaded rows in every mode but AddMode.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.SystemMaintenance, FeatureTypeEnum.MaintainFoodPriceMultiplier) Then
                Me.Mode = FormModeTypeEnum.AddMode

                Me.dgvMultipliers.AllowUserToAddRows = True
            ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.MaintainFoodPriceMultiplier) Then
                Me.Mode = FormModeTypeEnum.UpdateMode

                Me.dgvMultipliers.AllowUserToAddRows = True
            ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, FeatureTypeEnum.MaintainFoodPriceMultiplier) Then
                ' View-only users get no new row, no OK button, and a Cancel button relabelled
                ' Close.
                Me.Mode = FormModeTypeEnum.ViewOnly

                Me.dgvMultipliers.AllowUserToAddRows = False
                Me.btnOK.Visible = False
                Me.btnCancel.Text = "Close"
            Else
                ' With none of the three permission levels, Mode is not assigned and a business
                ' error is raised with the form title in the message.
                Me.RaiseBusinessException(LevelTypeEnum.Error, ResourceManager.GetString(5108D, Me.Text), "", "")
            End If

        ElseIf bUsePriceSurveyByUPC Then
            ' The UPC and unconfigured branches raise errors and never assign Mode.
            RaiseBusinessException(LevelTypeEnum.Error, "Price survey by UPC is not fully supported at this time.", "", "")
            UsePriceSurveyByUPC = bUsePriceSurveyByUPC
        Else
            RaiseBusinessException(LevelTypeEnum.Error, "No price survey option has been configured for the system.", "", Me.Text)
        End If

    End Sub

    Private Sub LoadData()
        Dim ds As DataSet = Nothing
        Try
            ' Only one GetMultipliers argument carries a flag, the one matching the active mode;
            ' the other flag positions are passed as Nothing.
            If UsePriceSurveyByDistributionItem Then
                ds = Instance.FoodInstrumentServiceAgent().GetMultipliers(Nothing, UsePriceSurveyByDistributionItem, Nothing, Nothing)
            ElseIf UsePriceSurveyByUPC Then
                ds = Instance.FoodInstrumentServiceAgent().GetMultipliers(Nothing, Nothing, UsePriceSurveyByUPC, Nothing)
            End If

            If ds IsNot Nothing Then
                ' Adds an "ALL" entry with ID "0" at the top of the category list, so index 0
                ' means no category filter in RefreshGrid and DropDownPopulate. An empty table
                ' gets it through Rows.Add, a filled one through InsertAt, and both leave it at
                ' index 0.
                If ds.Tables.Contains(dgvCols.BaseFoodCategoryTable) Then
                    Dim drFoodCategory As DataRow = ds.Tables(dgvCols.BaseFoodCategoryTable).NewRow()
                    drFoodCategory(dgvCols.BaseFoodCategoryID) = DefaultItemID.ToString()
                    drFoodCategory(dgvCols.BaseFoodCategoryDescription) = "ALL"

                    If ds.Tables(dgvCols.BaseFoodCategoryTable).Rows.Count = 0 Then
                        ds.Tables(dgvCols.BaseFoodCategoryTable).Rows.Add(drFoodCategory)
                    Else
                        ds.Tables(dgvCols.BaseFoodCategoryTable).Rows.InsertAt(drFoodCategory, 0)
                    End If

                    With cboFoodCategory
                        .DataSource = ds.Tables(dgvCols.BaseFoodCategoryTable)
                        .ValueMember = dgvCols.BaseFoodCategoryID
                        .DisplayMember = dgvCols.BaseFoodCategoryDescription
                        ' Selecting index 0 here raises SelectedValueChanged, which reaches
                        ' RefreshGrid; that method returns at once until the combo box has been
                        ' created.
                        .SelectedIndex = 0 'set selected index to the "ALL" row
                    End With
                End If

                ' The multiplier table and the item table each arrive under one of two names
                ' depending on mode; the first name found is used.
                If ds.Tables.Contains(dgvCols.FoodItemPriceMultiplierTable) Then
                    Multiplier = ds.Tables(dgvCols.FoodItemPriceMultiplierTable)
                ElseIf ds.Tables.Contains(dgvCols.UPCPriceMultiplierTable) Then
                    Multiplier = ds.Tables(dgvCols.UPCPriceMultiplierTable)
                End If

                If Multiplier IsNot Nothing Then
                    Try
                        ' CellEnter is unhooked while rows are merged into the grid so its EndEdit
                        ' call does not run for cells entered during the load; the Finally hooks
                        ' it back even if the merge throws.
                        RemoveHandler dgvMultipliers.CellEnter, AddressOf dgvMultipliers_CellEnter
                        dgvMultipliers.AutoGenerateColumns = False
                        dgvMultipliers.Merge(Multiplier)
                    Finally
                        AddHandler dgvMultipliers.CellEnter, AddressOf dgvMultipliers_CellEnter
                    End Try
                End If

                ' FoodItem is assigned through its property so the blank placeholder row is added
                ' at index 0.
                If ds.Tables.Contains(dgvCols.FoodItemTable) Then
                    FoodItem = ds.Tables(dgvCols.FoodItemTable)
                ElseIf ds.Tables.Contains(dgvCols.UPCItemTable) Then
                    FoodItem = ds.Tables(dgvCols.UPCItemTable)
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Only the DataSet object is disposed; the tables taken from it stay referenced by
            ' Multiplier, FoodItem and the category combo box.
            If ds IsNot Nothing Then
                ds.Dispose()
                ds = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Configures a column that already exists in the grid under sColumnName; the cast throws if
    ''' that column is missing or is not a combo box column. Its list comes from FoodItem, so
    ''' LoadData must run first. InitializeControls passes the hidden raw column's name as
    ''' sDataPropertyName, so the drop-down and the raw column show the same field.
    ''' </summary>
    Private Sub SetupComboBoxColumn(ByVal sColumnName As String, ByVal sDataPropertyName As String, ByVal sDisplayMember As String, ByVal sValueMember As String, ByVal sHeaderText As String, ByVal iDisplayIndex As Integer, ByVal iColumnWidth As Integer)
        Dim dgvComboBoxColumn As DataGridViewComboBoxColumn = CType(dgvMultipliers.Columns(sColumnName), DataGridViewComboBoxColumn)

        With dgvComboBoxColumn
            .Name = sColumnName
            .ValueMember = sValueMember
            .DisplayMember = sDisplayMember
            .DataPropertyName = sDataPropertyName
            .DataSource = FoodItem
            .DisplayIndex = iDisplayIndex
            .HeaderText = sHeaderText
            .Width = iColumnWidth
            .SortMode = DataGridViewColumnSortMode.NotSortable
            ' In ViewOnly mode the whole column is read-only, which also makes
            ' dgvMultipliers_CellBeginEdit skip the drop-down filtering.
            .ReadOnly = (Mode = FormModeTypeEnum.ViewOnly)
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Visible = True
        End With

    End Sub

    ''' <summary>
    ''' Like SetupComboBoxColumn, works on an existing column and throws if it is not a text box
    ''' column.
    ''' </summary>
    Private Sub SetupTextBoxColumn(ByVal sColumnName As String, ByVal sDataPropertyName As String, ByVal sHeaderText As String, ByVal iDisplayIndex As Integer, ByVal iColumnWidth As Integer, ByVal Format As String)
        Dim dgvTextBoxColumn As DataGridViewTextBoxColumn = CType(dgvMultipliers.Columns(sColumnName), DataGridViewTextBoxColumn)

        With dgvTextBoxColumn
            .Name = sColumnName
            .DataPropertyName = sDataPropertyName
            .DisplayIndex = iDisplayIndex
            .HeaderText = sHeaderText
            .Width = iColumnWidth
            .DefaultCellStyle.Format = Format
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Typing the values as Double lets the numeric Format string apply, for example a
            ' stored 1.5 shows as 1.50.
            .ValueType = GetType(Double)
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .ReadOnly = (Mode = FormModeTypeEnum.ViewOnly)
            .Visible = True
        End With

    End Sub

    ''' <summary>
    ''' UseColumnTextForButtonValue makes every button show sButtonText; the column has no data
    ''' binding, and its clicks are handled in dgvMultipliers_CellClick.
    ''' </summary>
    Private Sub SetupButtonColumn(ByVal sColumnName As String, ByVal sHeaderText As String, ByVal sButtonText As String, ByVal iDisplayIndex As Integer, ByVal iColumnWidth As Integer)
        Dim dgvButtonColumn As DataGridViewButtonColumn = CType(dgvMultipliers.Columns(sColumnName), DataGridViewButtonColumn)

        With dgvButtonColumn
            .Name = sColumnName
            .HeaderText = sHeaderText
            .Text = sButtonText
            .UseColumnTextForButtonValue = True
            .DisplayIndex = iDisplayIndex
            .Width = iColumnWidth
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Visible = True
        End With

    End Sub

    ''' <summary>
    ''' Hands back a row's cells through ByRef arguments: the parent and child data cells, the two
    ''' drop-down edit cells, and the category and state code cells when those columns exist. The
    ''' optional arguments let each caller ask only for what it uses. DropDownPopulate and
    ''' DropDownEditComplete swap the parent and child pairs when they call it, so their local Child
    ''' names point at the side being edited.
    ''' </summary>
    Private Sub LoadEditCells(ByRef oGridRow As DataGridViewRow, Optional ByRef oParentCell As DataGridViewCell = Nothing, Optional ByRef oChildCell As DataGridViewCell = Nothing, Optional ByRef oParentEditCell As DataGridViewComboBoxCell = Nothing, Optional ByRef oChildEditCell As DataGridViewComboBoxCell = Nothing, Optional ByRef oCategoryCell As DataGridViewCell = Nothing, Optional ByRef oStateCodeCell As DataGridViewCell = Nothing)
        If UsePriceSurveyByDistributionItem Then
            oChildCell = oGridRow.Cells(dgvCols.ChildFoodItemID)
            oParentCell = oGridRow.Cells(dgvCols.ParentFoodItemID)
            oChildEditCell = CType(oGridRow.Cells(dgvCols.Edit_Child), DataGridViewComboBoxCell)
            oParentEditCell = CType(oGridRow.Cells(dgvCols.Edit_Parent), DataGridViewComboBoxCell)
        ElseIf UsePriceSurveyByUPC Then
            oChildCell = oGridRow.Cells(dgvCols.ChildUPCCode)
            oParentCell = oGridRow.Cells(dgvCols.ParentUPCCode)
            oChildEditCell = CType(oGridRow.Cells(dgvCols.Edit_Child), DataGridViewComboBoxCell)
            oParentEditCell = CType(oGridRow.Cells(dgvCols.Edit_Parent), DataGridViewComboBoxCell)
        End If

        ' Category and state code cells stay as passed, Nothing in every caller, when the grid has
        ' no such column; the methods that read them check for Nothing first.
        If oGridRow.DataGridView.Columns.Contains(dgvCols.StateCode) Then
            oStateCodeCell = oGridRow.Cells(dgvCols.StateCode)
        End If

        If oGridRow.DataGridView.Columns.Contains(dgvCols.BaseFoodCategoryID) Then
            oCategoryCell = oGridRow.Cells(dgvCols.BaseFoodCategoryID)
        End If

    End Sub

    Private Sub RefreshGrid()
        ' Skipped until the combo box has been created, so selection changes raised while it is
        ' being bound during the load do nothing.
        If cboFoodCategory.Created = False Then
            Return
        End If

        Dim cells As List(Of DataGridViewCell) = Nothing
        Dim rows As List(Of DataGridViewRow) = Nothing

        Try
            ' Unhooked for the whole refresh because the failure path below sets SelectedIndex
            ' back, which would otherwise call RefreshGrid again; the Finally hooks it back in
            ' every case.
            RemoveHandler cboFoodCategory.SelectedValueChanged, AddressOf cboFoodCategory_SelectedValueChanged

            ' Moving to a different category first runs Verify over all rows, so rows with errors
            ' cannot be hidden by the new filter; a failure throws FormVerificationException,
            ' caught below.
            If mLastCategoryIndex = Integer.MinValue Then
                mLastCategoryIndex = cboFoodCategory.SelectedIndex
            ElseIf mLastCategoryIndex <> cboFoodCategory.SelectedIndex Then
                Me.Verify()
            End If

            ' Index 0 is the "ALL" row that LoadData inserts and -1 means nothing is selected;
            ' both show every row.
            If cboFoodCategory.SelectedIndex = 0 Or cboFoodCategory.SelectedIndex = -1 Then
                For Each dgvRow As DataGridViewRow In dgvMultipliers.Rows
                    dgvRow.Visible = True
                Next

            Else
                ' SelectedValue is the category ID of the chosen row, compared below with each
                ' row's BaseFoodCategoryID cell as text.
                Dim iSelectedCategoryID As String = CStr(cboFoodCategory.SelectedValue)
                Dim bResumePaint As Boolean = False

                Dim lastSelectedCell As DataGridViewCell = Nothing

                ' The current cell is cleared before rows are hidden, since the grid does not
                ' allow the row holding the current cell to be made invisible; the selected cell
                ' is restored afterwards if its row is still shown.
                If dgvMultipliers.SelectedCells.Count > 0 Then
                    lastSelectedCell = dgvMultipliers.SelectedCells(0)
                    lastSelectedCell.Selected = False
                End If

                dgvMultipliers.CurrentCell = Nothing

                For Each dgvRow As DataGridViewRow In dgvMultipliers.Rows
                    Try
                        'base food category id is empty means show the row
                        If dgvRow.IsNewRow OrElse String.IsNullOrEmpty(String.Empty & dgvRow.Cells(dgvCols.BaseFoodCategoryID).Value) Then
                            dgvRow.Visible = True

                        ElseIf UsePriceSurveyByDistributionItem AndAlso dgvRow.Cells(dgvCols.BaseFoodCategoryID).Value = iSelectedCategoryID Then
                            dgvRow.Visible = True

                        ElseIf UsePriceSurveyByUPC AndAlso dgvRow.Cells(dgvCols.BaseFoodCategoryID).Value = iSelectedCategoryID Then
                            dgvRow.Visible = True

                        Else
                            dgvRow.Visible = False
                        End If
                    Catch ex As Exception
                        dgvRow.Visible = True
                    End Try
                Next

                ' When the previous cell's row was hidden, the grid moves to its first cell
                ' instead.
                If lastSelectedCell IsNot Nothing AndAlso lastSelectedCell.Visible Then
                    dgvMultipliers.CurrentCell = lastSelectedCell
                Else
                    dgvMultipliers.MoveToFirstCell()
                End If
            End If

            ' Recorded only after a successful refresh, so a failed verification still has the
            ' previous index to restore.
            mLastCategoryIndex = cboFoodCategory.SelectedIndex

        Catch ex As FormVerificationException

            ' Restores the previous category while the change handler is detached, then resumes
            ' painting, which Verify left suspended when it threw.
            cboFoodCategory.SelectedIndex = mLastCategoryIndex

            HandleException(ex, Me.Text)

            dgvMultipliers.ResumePaint()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            AddHandler cboFoodCategory.SelectedValueChanged, AddressOf cboFoodCategory_SelectedValueChanged

        End Try
    End Sub

    ''' <summary>
    ''' Checks every committed row for a missing parent item, multiplier or child item, marks each
    ''' offending edit cell with ErrorText, and throws FormVerificationException with one message
    ''' per kind of gap. Halos are cleared first so marks from an earlier pass do not linger.
    ''' Painting is suspended at the start and resumed here only when all rows pass; after a failure
    ''' the caller resumes it, as RefreshGrid and btnOK_Click do.
    ''' </summary>
    Private Sub Verify()

        Dim vrules As Rules = Nothing

        Dim sParentHeaderText As String = Nothing

        Dim sChildHeaderText As String = Nothing
        Dim sMultiplierHeaderText As String = Nothing

        Dim iMisMultiplierCount As Integer = 0
        Dim iMisChildCount As Integer = 0
        Dim iMisParentCount As Integer = 0
        Dim firstErrorCell As DataGridViewCell = Nothing

        Dim dgvParentCell As DataGridViewCell = Nothing
        Dim dgvChildCell As DataGridViewCell = Nothing
        Dim dgvChildEditCell As DataGridViewComboBoxCell = Nothing
        Dim dgvCategoryCell As DataGridViewCell = Nothing
        Dim dgvParentEditCell As DataGridViewComboBoxCell = Nothing
        Dim dgvStateCodeCell As DataGridViewCell = Nothing
        Dim dgvMultiplier As DataGridViewCell = Nothing
        Dim dgvMultiplierEdit As DataGridViewTextBoxCell = Nothing


        Try

            ClearHalo()

            dgvMultipliers.ClearHalo()

            dgvMultipliers.SuspendPaint()

            ' The new row is skipped, so an untouched blank line at the bottom of the grid never
            ' fails the check.
            For Each rowItem As DataGridViewRow In dgvMultipliers.Rows
                If rowItem.IsNewRow = False Then
                    LoadEditCells(rowItem, dgvParentCell, dgvChildCell, dgvChildEditCell, dgvParentEditCell, dgvCategoryCell, dgvStateCodeCell)

                    dgvMultiplier = rowItem.Cells(dgvCols.Multiplier)
                    dgvMultiplierEdit = CType(rowItem.Cells(dgvCols.Edit_Multiplier), DataGridViewTextBoxCell)

                    ' Errors are cleared on every row before the checks, so a row fixed since the
                    ' last pass loses its mark.
                    dgvChildEditCell.ErrorText = Nothing
                    dgvMultiplierEdit.ErrorText = Nothing
                    dgvParentEditCell.ErrorText = Nothing

                    ' Header texts are read once, from the first committed row, and reused in
                    ' every message.
                    If sParentHeaderText Is Nothing Then
                        sParentHeaderText = Trim(dgvMultipliers.Columns(dgvChildEditCell.ColumnIndex).HeaderText)
                    End If

                    If sMultiplierHeaderText Is Nothing Then
                        sMultiplierHeaderText = Trim(dgvMultipliers.Columns(dgvMultiplierEdit.ColumnIndex).HeaderText)
                    End If

                    If sChildHeaderText Is Nothing Then
                        sChildHeaderText = Trim(dgvMultipliers.Columns(dgvParentEditCell.ColumnIndex).HeaderText)
                    End If

                    ' The text "0" counts as empty because it is the ID of the blank placeholder
                    ' item that the FoodItem setter adds.
                    If dgvParentCell IsNot Nothing Then
                        If String.IsNullOrEmpty("" & dgvParentCell.Value) OrElse dgvParentCell.Value = "0" Then
                            iMisChildCount += 1
                            ' firstErrorCell keeps the first error cell found, so the grid later
                            ' jumps to the top-most problem.
                            firstErrorCell = If(firstErrorCell Is Nothing, dgvChildEditCell, firstErrorCell)
                            dgvChildEditCell.ErrorText = ResourceManager.GetString(10603D, sParentHeaderText)
                        End If
                    End If

                    ' The multiplier has no "0" test; only an empty or DBNull value counts as
                    ' missing.
                    If dgvMultiplier IsNot Nothing AndAlso String.IsNullOrEmpty("" & dgvMultiplier.Value) Then
                        iMisMultiplierCount += 1
                        firstErrorCell = If(firstErrorCell Is Nothing, dgvMultiplierEdit, firstErrorCell)
                        dgvMultiplierEdit.ErrorText = ResourceManager.GetString(10604D, sMultiplierHeaderText)
                    End If

                    If dgvChildCell IsNot Nothing Then
                        If String.IsNullOrEmpty("" & dgvChildCell.Value) OrElse dgvChildCell.Value = "0" Then
                            iMisParentCount += 1
                            firstErrorCell = If(firstErrorCell Is Nothing, dgvParentEditCell, firstErrorCell)
                            dgvParentEditCell.ErrorText = ResourceManager.GetString(10603D, sChildHeaderText)
                        End If
                    End If

                    ' An error cell in a row hidden by the category filter is dropped, so a
                    ' visible error in a later row can become the jump target instead.
                    If firstErrorCell IsNot Nothing AndAlso Not firstErrorCell.Visible Then
                        firstErrorCell = Nothing
                    End If
                End If
            Next
            ' Counts pick the message: a count of 1 uses resource 10603D or 10604D with the header
            ' text, a larger count uses 10623D or 10624D with "s" added to the header text. For
            ' example, three rows without a multiplier give a single 10624D message instead of
            ' three.
            If iMisParentCount > 0 OrElse iMisMultiplierCount > 0 OrElse iMisChildCount > 0 Then

                vrules = New Rules

                If iMisChildCount = 1 Then
                    vrules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10603D, sParentHeaderText), "", "")
                ElseIf iMisChildCount > 1 Then
                    vrules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10623D, sParentHeaderText & "s"), "", "")
                End If

                If iMisMultiplierCount = 1 Then
                    vrules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10604D, sMultiplierHeaderText), "", "")
                ElseIf iMisMultiplierCount > 0 Then
                    vrules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10624D, sMultiplierHeaderText & "s"), "", "")
                End If

                If iMisParentCount = 1 Then
                    vrules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10603D, sChildHeaderText), "", "")
                ElseIf iMisParentCount > 1 Then
                    vrules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10623D, sChildHeaderText & "s"), "", "")
                End If
            End If

            ' Moving to the first visible error cell before throwing leaves the grid on that cell
            ' when the exception is shown to the user.
            If vrules IsNot Nothing AndAlso vrules.Count > 0 Then
                If firstErrorCell IsNot Nothing Then
                    dgvMultipliers.CurrentCell = firstErrorCell
                End If
                Throw New DRALENIA.BPDS.FormVerificationException(vrules)
            Else
                dgvMultipliers.ResumePaint()
            End If


        Catch ex As Exception
            Throw ex
        Finally
            ' The local cell references are released whether the checks pass or throw.
            vrules = Nothing

            dgvCategoryCell = Nothing
            dgvChildCell = Nothing
            dgvChildEditCell = Nothing
            dgvParentCell = Nothing
            dgvParentEditCell = Nothing
            dgvStateCodeCell = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Asks the service to check the full set of pairs before saving, and only when something
    ''' changed in distribution item mode; in every other case it returns True. Parent and child IDs
    ''' go as two comma-separated lists in the same row order, for example rows (12, 34) and (7, 8)
    ''' give "12,7" and "34,8".
    ''' </summary>
    Private Function CrossCheckDB() As Boolean
        Dim dset As DataSet = Nothing
        Dim Message As String
        Dim Success As String
        Dim distributionList As StringBuilder
        Dim childFoodItemIDList As StringBuilder
        Dim dgvRow As DataGridViewRow

        If mHasChanges AndAlso UsePriceSurveyByDistributionItem Then
            distributionList = New StringBuilder
            childFoodItemIDList = New StringBuilder

            For Each dgvRow In dgvMultipliers.Rows
                If Not dgvRow.IsNewRow Then
                    If distributionList.Length > 0 Then distributionList.Append(",")
                    distributionList.Append("" & dgvRow.Cells(dgvCols.ParentFoodItemID).Value)
                    If childFoodItemIDList.Length > 0 Then childFoodItemIDList.Append(",")
                    childFoodItemIDList.Append("" & dgvRow.Cells(dgvCols.ChildFoodItemID).Value)
                End If
            Next
            dset = Instance.FoodInstrumentServiceAgent().CheckVendorFoodPriceMultipliers(distributionList.ToString, childFoodItemIDList.ToString)
            ' An empty or missing result, or any SUCCESS value other than "1", lets the save go
            ' ahead.
            If dset IsNot Nothing AndAlso dset.Tables.Count > 0 AndAlso dset.Tables(0).Rows.Count > 0 Then
                Success = "" & dset.Tables(0).Rows(0).Item("SUCCESS")
                Message = "" & dset.Tables(0).Rows(0).Item("MESSAGE")

                ' With SUCCESS "1" the MESSAGE text is put to the user as a question, and any
                ' answer but Yes returns False, which stops btnOK_Click before it saves.
                If Not String.IsNullOrEmpty(Success) AndAlso Success = "1" Then
                    If Me.AskQuestion(Message, Me.Text) <> System.Windows.Forms.DialogResult.Yes Then
                        Return False
                    End If
                End If
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Builds the list for the drop-down about to be edited from FoodItem, leaving out items
    ''' already used elsewhere, and sets it as that one cell's data source. The filter is a DataView
    ''' row filter combining a category part, an optional state code part, and a part that keeps the
    ''' current item while excluding used ones.
    ''' </summary>
    Private Sub DropDownPopulate(ByVal bParentIsSelected As Boolean, ByVal oGridRow As DataGridViewRow)
        Dim dtTable As DataTable = Nothing
        Dim cParentCell As DataGridViewCell = Nothing
        Dim cChildCell As DataGridViewCell = Nothing
        Dim cChildEditCell As DataGridViewComboBoxCell = Nothing
        Dim cParentEditCell As DataGridViewComboBoxCell = Nothing
        Dim cCategoryCell As DataGridViewCell = Nothing
        Dim cStateCodeCell As DataGridViewCell = Nothing
        Dim sBaseFoodCategoryID As String = Nothing
        Dim sCellVal As String = Nothing
        Dim sColumnName As String = Nothing
        Dim sItemID As String = Nothing
        Dim sFilter As String = String.Empty

        Dim oStr As StringBuilder = Nothing
        Dim sBaseFoodCategoryIDList As String = Nothing

        Dim sIDCellValue As String = Nothing

        Dim sWhereCategory As String = Nothing
        Dim sWhereStateCode As String = Nothing
        Dim sWhereRowDelimiter As String = Nothing

        Dim bUnused As Boolean = False

        Try
            'Get Current Cell States
            If bParentIsSelected Then
                ' The argument swap makes the local Child names refer to the side being edited and
                ' the Parent names to the other side of the same row, whichever drop-down opened.
                LoadEditCells(oGridRow, cChildCell, cParentCell, cChildEditCell, cParentEditCell, cCategoryCell, cStateCodeCell)
            Else
                LoadEditCells(oGridRow, cParentCell, cChildCell, cParentEditCell, cChildEditCell, cCategoryCell, cStateCodeCell)
            End If

            ' sBaseFoodCategoryID receives the edited side's current item ID and
            ' sBaseFoodCategoryIDList the item ID on the other side of the row; DBNull or empty
            ' becomes "".
            sBaseFoodCategoryID = If(Not String.IsNullOrEmpty(String.Empty & cChildCell.Value), String.Empty & cChildCell.Value, "")
            sBaseFoodCategoryIDList = If(Not String.IsNullOrEmpty(String.Empty & cParentCell.Value), String.Empty & cParentCell.Value, "")

            sColumnName = dgvMultipliers.Columns(cChildCell.ColumnIndex).Name
            sCellVal = dgvMultipliers.Columns(cParentCell.ColumnIndex).Name
            sItemID = sBaseFoodCategoryID

            ' oStr collects quoted IDs to exclude, starting with the other side of this row so an
            ' item cannot be paired with itself.
            If sBaseFoodCategoryIDList.Length > 0 AndAlso sBaseFoodCategoryIDList <> "0" Then
                oStr = New StringBuilder("'" & sBaseFoodCategoryIDList & "'")
            Else
                oStr = New StringBuilder("")
            End If
            ' Editing the primary side excludes items used as secondary in other rows; editing the
            ' secondary side excludes items used on either side of other rows, through this loop
            ' and the next. The current row and the new row are skipped, and blanks and "0" are
            ' never added.
            For Each dgvRow As DataGridViewRow In dgvMultipliers.Rows
                If Not dgvRow.IsNewRow AndAlso dgvRow IsNot oGridRow Then
                    sIDCellValue = String.Empty

                    Dim cIDCell As DataGridViewCell = Nothing
                    If bParentIsSelected Then
                        cIDCell = dgvRow.Cells(cParentCell.OwningColumn.Name)
                    Else
                        cIDCell = dgvRow.Cells(cChildCell.OwningColumn.Name)
                    End If
                    If Not String.IsNullOrEmpty(String.Empty & cIDCell.Value) Then
                        sIDCellValue = String.Empty & cIDCell.Value
                    End If
                    If (Not String.IsNullOrEmpty(sIDCellValue)) AndAlso sIDCellValue <> "0" Then
                        If oStr.Length > 0 Then
                            oStr.Append(",")
                        End If
                        oStr.Append("'" & sIDCellValue & "'")
                    End If
                End If
            Next

            If Not bParentIsSelected Then
                For Each dgvRow As DataGridViewRow In dgvMultipliers.Rows
                    If Not dgvRow.IsNewRow AndAlso dgvRow IsNot oGridRow Then
                        sIDCellValue = String.Empty

                        Dim cIDCell As DataGridViewCell = dgvRow.Cells(cParentCell.OwningColumn.Name)
                        If Not String.IsNullOrEmpty(String.Empty & cIDCell.Value) Then
                            sIDCellValue = String.Empty & cIDCell.Value
                        End If
                        If (Not String.IsNullOrEmpty(sIDCellValue)) AndAlso sIDCellValue <> "0" Then
                            If oStr.Length > 0 Then
                                oStr.Append(",")
                            End If
                            oStr.Append("'" & sIDCellValue & "'")
                        End If
                    End If
                Next
            End If

            sWhereCategory = String.Empty
            sWhereRowDelimiter = " OR "
            sWhereStateCode = String.Empty

            ' The category part uses the row's own category when the row has one and its other
            ' side is filled; otherwise it uses the combo box category unless "ALL" is selected;
            ' otherwise there is no category part.
            If (cCategoryCell IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(String.Empty & cCategoryCell.Value)) AndAlso (sBaseFoodCategoryIDList.Length > 0 AndAlso sBaseFoodCategoryIDList <> "0") Then
                sWhereCategory = "(BaseFoodCategoryID In ('','" & cCategoryCell.Value & "')"    'First option added for blank line Case 39915
            ElseIf cboFoodCategory.SelectedIndex > 0 Then
                sWhereCategory = "(BaseFoodCategoryID In ('','" & cboFoodCategory.SelectedValue & "')"
            End If
            If Not String.IsNullOrEmpty(sWhereCategory) Then
                ' When the row has a state code, the list is further limited to that state or no
                ' state, inside the same parentheses as the category test.
                If cStateCodeCell IsNot Nothing AndAlso Not String.IsNullOrEmpty(String.Empty & cStateCodeCell.Value) Then
                    sWhereCategory &= " AND " & cStateCodeCell.OwningColumn.Name & " IN ('','" & cStateCodeCell.Value & "'))"    'First option added for blank line Case 39915
                Else
                    sWhereCategory &= ")"
                End If
            End If

            ' The edited side's current item is kept in the list by an equality test, but only
            ' when both sides of the row are filled and the other side is not "0".
            If Not String.IsNullOrEmpty(sItemID) AndAlso (Not String.IsNullOrEmpty(sBaseFoodCategoryIDList)) AndAlso (Not sBaseFoodCategoryIDList = "0") Then
                If UsePriceSurveyByDistributionItem Then
                    sWhereStateCode = "(" & dgvCols.ParentFoodItemID & " = '" & sItemID & "'"
                ElseIf UsePriceSurveyByUPC Then
                    sWhereStateCode = "(" & dgvCols.ParentUPCCode & " = '" & sItemID & "'"
                End If
            Else
                sWhereStateCode = String.Empty
            End If

            ' With exclusions the parts are joined by AND and the current item is ORed with a NOT
            ' IN list; without them, the category and current item parts are joined by OR. For
            ' example, with no state code column, editing the secondary of a row (12, 34) in
            ' category 5 while another row holds (7, 8) gives (BaseFoodCategoryID In ('','5')) AND
            ' (DistributionItemID = '34' OR DistributionItemID NOT IN ('12','8','7')).
            If oStr.Length > 0 Then
                sWhereRowDelimiter = " AND "

                If Not String.IsNullOrEmpty(sWhereStateCode) Then
                    sWhereStateCode &= " OR "
                Else
                    sWhereStateCode = "("
                End If

                If UsePriceSurveyByDistributionItem Then
                    sWhereStateCode &= dgvCols.ParentFoodItemID & " NOT IN (" & oStr.ToString & "))"
                ElseIf UsePriceSurveyByUPC Then
                    sWhereStateCode &= dgvCols.ParentUPCCode & " NOT IN (" & oStr.ToString & "))"
                End If
            ElseIf Not String.IsNullOrEmpty(sWhereStateCode) Then
                sWhereStateCode &= ")"
            End If

            If (Not String.IsNullOrEmpty(sWhereCategory)) AndAlso (Not String.IsNullOrEmpty(sWhereStateCode)) Then
                sFilter = sWhereCategory & sWhereRowDelimiter & sWhereStateCode
            ElseIf Not String.IsNullOrEmpty(sWhereCategory) Then
                sFilter = sWhereCategory
            ElseIf Not String.IsNullOrEmpty(sWhereStateCode) Then
                sFilter = sWhereStateCode
            Else
                sFilter = String.Empty
            End If

            ' An empty filter leaves every item in the copied list.
            dtTable = Me.FilterRows(FoodItem, sFilter)

            ' Only the edited cell gets the filtered copy, with value and display members for the
            ' active mode; dgvMultipliers_CellLeave puts the full list back afterwards.
            If cParentEditCell IsNot Nothing Then
                If UsePriceSurveyByDistributionItem Then
                    cChildEditCell.ValueMember = dgvCols.ParentFoodItemID
                    cChildEditCell.DisplayMember = dgvCols.ParentFoodItemDescription
                    cChildEditCell.DataSource = dtTable
                ElseIf UsePriceSurveyByUPC Then
                    cChildEditCell.ValueMember = dgvCols.ParentUPCCode
                    cChildEditCell.DisplayMember = dgvCols.ParentUPCDescription
                    cChildEditCell.DataSource = dtTable
                End If
            End If
        Finally
            cParentEditCell = Nothing
            cChildCell = Nothing
            cChildEditCell = Nothing
            cCategoryCell = Nothing
            cStateCodeCell = Nothing
            oStr = Nothing
            dtTable = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns a new table holding the rows of dtTable that match sRowFilter in DataView filter
    ''' syntax; an empty filter copies every row. The result is a separate copy, so callers can bind
    ''' or dispose it without touching FoodItem.
    ''' </summary>
    Private Function FilterRows(ByVal dtTable As DataTable, ByVal sRowFilter As String) As DataTable
        Dim dCopyTable As DataTable
        Dim vw As DataView = Nothing

        dCopyTable = Nothing

        Try
            vw = New DataView(dtTable)

            vw.RowFilter = sRowFilter

            dCopyTable = vw.ToTable()
        Catch ex As Exception
            Throw ex
        Finally
            If vw IsNot Nothing Then
                vw.Dispose()
                vw = Nothing
            End If
        End Try

        Return dCopyTable
    End Function

    ''' <summary>
    ''' After a drop-down edit, copies the chosen item's category and state code into the row's
    ''' hidden cells. The same argument swap as in DropDownPopulate makes the local Child names mean
    ''' the edited side. With no item found, both cells become DBNull, and in distribution item mode
    ''' the state code is always DBNull.
    ''' </summary>
    Private Sub DropDownEditComplete(ByVal bParentIsSelected As Boolean, ByVal oRow As DataGridViewRow)
        Dim dtFilteredTable As DataTable = Nothing
        Dim sStateCode As String = Nothing
        Dim sBaseFoodCategoryID As String = Nothing
        Dim sFilter As String = Nothing

        Dim cParentCell As DataGridViewCell = Nothing
        Dim cChildCell As DataGridViewCell = Nothing

        Dim cCategoryCell As DataGridViewCell = Nothing
        Dim cParentEditCell As DataGridViewComboBoxCell = Nothing
        Dim cChildEditCell As DataGridViewComboBoxCell = Nothing

        Dim cStateCodeCell As DataGridViewCell = Nothing

        Dim sItemID As String = Nothing

        Try

            If bParentIsSelected Then
                LoadEditCells(oRow, cChildCell, cParentCell, cChildEditCell, cParentEditCell, cCategoryCell, cStateCodeCell)
            Else
                LoadEditCells(oRow, cParentCell, cChildCell, cParentEditCell, cChildEditCell, cCategoryCell, cStateCodeCell)
            End If

            ' The edited side's item is used when it is set and not "0", otherwise the other
            ' side's; for example, clearing the secondary of a row (12, 0) still takes category
            ' and state code from item 12.
            If Not String.IsNullOrEmpty(String.Empty & cChildCell.Value) AndAlso CStr(cChildCell.Value) <> "0" Then
                sItemID = String.Empty & cChildCell.Value
            ElseIf Not String.IsNullOrEmpty(String.Empty & cParentCell.Value) AndAlso CStr(cParentCell.Value) <> "0" Then
                sItemID = String.Empty & cParentCell.Value
            End If

            If sItemID IsNot Nothing Then
                If UsePriceSurveyByDistributionItem Then
                    sFilter = dgvCols.ParentFoodItemID & " = '" & sItemID & "'"
                    ' Only the first matching item row is read; with no match, category and state
                    ' code stay Nothing and become DBNull below.
                    dtFilteredTable = FilterRows(FoodItem, sFilter)

                    If dtFilteredTable IsNot Nothing AndAlso dtFilteredTable.Rows.Count > 0 Then
                        sStateCode = ""
                        sBaseFoodCategoryID = String.Empty & dtFilteredTable.Rows(0).Item(dgvCols.BaseFoodCategoryID)
                    End If
                ElseIf UsePriceSurveyByUPC Then
                    sFilter = dgvCols.ParentUPCCode & " = '" & sItemID & "'"
                    dtFilteredTable = FilterRows(FoodItem, sFilter)

                    If dtFilteredTable IsNot Nothing AndAlso dtFilteredTable.Rows.Count > 0 Then
                        sStateCode = String.Empty & dtFilteredTable.Rows(0).Item(dgvCols.StateCode)
                        sBaseFoodCategoryID = String.Empty & dtFilteredTable.Rows(0).Item(dgvCols.BaseFoodCategoryID)
                    End If
                End If

            End If


            ' Writing these cells does not set mHasChanges, because
            ' dgvMultipliers_CellValueChanged reacts only to the three edit columns.
            If cCategoryCell IsNot Nothing Then

                If String.IsNullOrEmpty(sBaseFoodCategoryID) Then
                    cCategoryCell.Value = DBNull.Value
                Else
                    cCategoryCell.Value = sBaseFoodCategoryID
                End If

            End If

            If cStateCodeCell IsNot Nothing Then

                If String.IsNullOrEmpty(sStateCode) Then
                    cStateCodeCell.Value = DBNull.Value
                Else
                    cStateCodeCell.Value = sStateCode
                End If

            End If

        Catch ex As Exception
            Throw ex
        Finally
            oRow = Nothing
            cParentCell = Nothing
            cChildCell = Nothing
            cCategoryCell = Nothing
            cStateCodeCell = Nothing
            ' The filtered copy belongs to this method alone and is disposed here; FoodItem itself
            ' is untouched.
            If dtFilteredTable IsNot Nothing Then
                dtFilteredTable.Dispose()
                dtFilteredTable = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a committed row after the user confirms, marks the form as changed and refilters the
    ''' grid.
    ''' </summary>
    Private Sub DeleteRow(ByVal oSelectedRow As DataGridViewRow)
        Try

            ' The new row and a missing row are ignored, so Alt+D on the blank last line does
            ' nothing.
            If oSelectedRow Is Nothing OrElse oSelectedRow.IsNewRow Then Exit Sub

            ' The read-only test looks at the current cell; InitializeControls locks every cell of
            ' loaded rows outside AddMode, so deleting those rows is refused there with a message.
            If dgvMultipliers.CurrentCell.ReadOnly Then
                ShowCantPerform("delete")
            Else
                If AskQuestion(ResourceManager.GetString(10617D, "delete", "Food Price Multiplier"), Me.Text) = System.Windows.Forms.DialogResult.Yes Then
                    Dim index As Integer = dgvMultipliers.CurrentRow.Index
                    ' The current cell is moved onto the row being removed before Remove, then the
                    ' edit is ended in the row deletion context and RefreshGrid reapplies the
                    ' category filter.
                    dgvMultipliers.CurrentCell = oSelectedRow.Cells(dgvCols.DeleteButton)
                    dgvMultipliers.Rows.Remove(oSelectedRow)
                    dgvMultipliers.EndEdit(DataGridViewDataErrorContexts.RowDeletion)

                    mHasChanges = True

                    dgvMultipliers.RefreshEdit()
                    RefreshGrid()

                    ' Tries to keep the cursor at the same row index; if that index is now past
                    ' the end and only one row is left, that row's delete cell is chosen.
                    Try
                        dgvMultipliers.CurrentCell = dgvMultipliers.Rows(index).Cells(dgvCols.DeleteButton)
                    Catch ex As Exception
                        If dgvMultipliers.Rows.Count = 1 Then
                            dgvMultipliers.CurrentCell = dgvMultipliers.Rows(0).Cells(dgvCols.DeleteButton)
                        End If
                    End Try
                End If
            End If
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Runs after LoadData: hides every column, then shows only the two item drop-downs, the
    ''' multiplier and the delete button at display positions 1 to 4, each edit column bound through
    ''' the name of its hidden raw column. The help file path is built relative to the application's
    ''' base directory.
    ''' </summary>
    Private Sub InitializeControls()

        'set the help provider for the form
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "29400")

        Dim multiplierColumn As DataGridViewColumn
        Dim childColumn As DataGridViewColumn
        Dim parentColumn As DataGridViewColumn = Nothing
        Dim dgvRowItem As DataGridViewRow
        Dim cellItem As DataGridViewCell

        childColumn = Nothing
        multiplierColumn = Nothing

        ' Columns are matched on upper-cased names; UPCCode and DistributionItemID both feed
        ' parentColumn, so if both exist the one later in column order is used.
        For Each column As DataGridViewColumn In dgvMultipliers.Columns
            Select Case column.Name.ToUpper
                Case dgvCols.ParentUPCCode.ToUpper, dgvCols.ParentFoodItemID.ToUpper
                    parentColumn = column

                Case dgvCols.ChildFoodItemID.ToUpper, dgvCols.ChildUPCCode.ToUpper
                    childColumn = column

                Case dgvCols.Multiplier.ToUpper
                    multiplierColumn = column
            End Select

            ' Every existing column is hidden here; only the columns set up below become visible
            ' again.
            column.Visible = False
        Next

        If parentColumn IsNot Nothing Then

            If UsePriceSurveyByDistributionItem Then
                SetupComboBoxColumn(dgvCols.Edit_Parent, parentColumn.Name, dgvCols.ParentFoodItemDescription, dgvCols.ParentFoodItemID, "Primary Food Distribution Item", 1, DropDownWidth)
            ElseIf UsePriceSurveyByUPC Then
                SetupComboBoxColumn(dgvCols.Edit_Parent, parentColumn.Name, dgvCols.ParentUPCDescription, dgvCols.ParentUPCCode, "Primary UPC Item", 1, DropDownWidth)
            End If
        End If

        If multiplierColumn IsNot Nothing Then

            ' The multiplier edit column keeps the raw column's header text, which Verify later
            ' reads for its messages.
            SetupTextBoxColumn(dgvCols.Edit_Multiplier, multiplierColumn.Name, multiplierColumn.HeaderText, 2, MultiplierWidth, MultiplierFormat)
        End If

        If childColumn IsNot Nothing Then
            If UsePriceSurveyByDistributionItem Then
                ' Both drop-downs draw from FoodItem with the same value and display members; only
                ' their bound column, header and position differ.
                SetupComboBoxColumn(dgvCols.Edit_Child, childColumn.Name, dgvCols.ParentFoodItemDescription, dgvCols.ParentFoodItemID, "Secondary Food Distribution Item", 3, DropDownWidth)
            ElseIf UsePriceSurveyByUPC Then
                SetupComboBoxColumn(dgvCols.Edit_Child, childColumn.Name, dgvCols.ParentUPCDescription, dgvCols.ParentUPCCode, "Secondary UPC Item", 3, DropDownWidth)
            End If
        End If

        ' The delete button column is set up in every mode; DeleteRow decides whether the click
        ' does anything.
        SetupButtonColumn(dgvCols.DeleteButton, "", "Delete", 4, DeleteWidth)

        ' Outside AddMode every cell of the loaded rows is locked, so UpdateMode users can add and
        ' fill new rows but cannot change or delete existing ones.
        If Mode <> FormModeTypeEnum.AddMode Then
            For Each dgvRowItem In dgvMultipliers.Rows
                If dgvRowItem.IsNewRow = False Then
                    For Each cellItem In dgvRowItem.Cells
                        cellItem.ReadOnly = True
                    Next

                End If
            Next
        End If
        Me.dgvMultipliers.MoveToFirstCell()
    End Sub

    ''' <summary>
    ''' Passes Action and the group box caption into the resource message shown as an error.
    ''' </summary>
    Private Sub ShowCantPerform(ByVal Action As String)
        ShowError(ResourceManager.GetString(5109D, Action, grpMaintainFoodPriceMultipliers.Text), Me.Text)
    End Sub

#Region "Form Events"

    ''' <summary>
    ''' With no unsaved changes the form closes without asking. Otherwise Yes cancels the close and
    ''' runs btnOK_Click, letting the close go on only if that ended with DialogResult OK; No closes
    ''' without saving; any other answer keeps the form open. A failed verification or a declined
    ''' cross-check leaves DialogResult other than OK, so the form stays open.
    ''' </summary>
    Private Sub frmMaintainFoodPriceMultipliers_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If mHasChanges Then
                Select Case AskSaveChanges(ResourceManager.GetString(10640D, Nothing), Me.Text)
                    Case System.Windows.Forms.DialogResult.Yes
                        e.Cancel = True
                        btnOK.PerformClick()
                        If DialogResult = System.Windows.Forms.DialogResult.OK Then
                            e.Cancel = False
                        End If
                    Case System.Windows.Forms.DialogResult.No
                        e.Cancel = False
                    Case Else
                        e.Cancel = True
                End Select
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' LoadData must run before InitializeControls, which reads FoodItem and the merged columns.
    ''' Any failure reports the error and closes the form with DialogResult None.
    ''' </summary>
    Private Sub frmMaintainFoodPriceMultipliers_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try

            LoadData()
            InitializeControls()

        Catch ex As Exception
            HandleException(ex, Me.Text)
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Me.Close()
        End Try
    End Sub

#End Region

#Region "Grid Events"

    ''' <summary>
    ''' Fills the drop-down just before editing starts, so its list reflects the other rows as they
    ''' are at that moment.
    ''' </summary>
    Private Sub dgvMultipliers_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgvMultipliers.CellBeginEdit

        Try
            ' Header cells have a negative row or column index and are ignored, like a sender that
            ' is not a grid.
            If sender Is Nothing OrElse Not TypeOf (sender) Is DataGridView OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
                Exit Sub
            Else
                Dim grid As DataGridView = CType(sender, DataGridView)
                Dim dgvRow As DataGridViewRow = grid.Rows(e.RowIndex)
                Dim dgvCell As DataGridViewCell = grid.Rows(e.RowIndex).Cells(e.ColumnIndex)

                ' Read-only cells, frozen cells and cells already in edit mode keep their current
                ' list.
                If Not (dgvCell.ReadOnly OrElse dgvCell.Frozen OrElse dgvCell.IsInEditMode) Then

                    Select Case grid.Columns(e.ColumnIndex).Name.ToUpper
                        Case dgvCols.Edit_Child
                            DropDownPopulate(False, grid.Rows(e.RowIndex))
                        Case dgvCols.Edit_Parent
                            DropDownPopulate(True, grid.Rows(e.RowIndex))
                    End Select
                End If

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Clicks on the delete button column go to DeleteRow; clicks on other columns do nothing here.
    ''' </summary>
    Private Sub dgvMultipliers_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvMultipliers.CellClick
        Dim grid As DataGridView
        Try
            If sender Is Nothing OrElse Not TypeOf (sender) Is DataGridView OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
                Exit Sub
            Else
                grid = CType(sender, DataGridView)
                Select Case grid.Columns(e.ColumnIndex).Name.ToUpper
                    Case dgvCols.DeleteButton.ToUpper
                        DeleteRow(grid.Rows(e.RowIndex))
                End Select

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' After a drop-down edit the row's category and state code are updated first, then the edit is
    ''' committed so the new value reaches the bound data at once.
    ''' </summary>
    Private Sub dgvMultipliers_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMultipliers.CellEndEdit
        Try
            If sender Is Nothing OrElse Not TypeOf sender Is DataGridView OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
                Exit Sub
            Else

                Dim grid As DataGridView = CType(sender, DataGridView)

                Select Case grid.Columns(e.ColumnIndex).Name.ToUpper
                    Case dgvCols.Edit_Child
                        DropDownEditComplete(False, grid.Rows(e.RowIndex))

                    Case dgvCols.Edit_Parent
                        DropDownEditComplete(True, grid.Rows(e.RowIndex))
                End Select

                dgvMultipliers.CommitEdit(DataGridViewDataErrorContexts.Commit)

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvMultipliers_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMultipliers.CellEnter

        Try
            If sender Is Nothing OrElse Not TypeOf (sender) Is DataGridView OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
                Exit Sub
            Else
                Dim grid As DataGridView = CType(sender, DataGridView)
                Dim dgvRow As DataGridViewRow = grid.Rows(e.RowIndex)
                Dim dgvCell As DataGridViewCell = grid.Rows(e.RowIndex).Cells(e.ColumnIndex)


                ' Ends an edit that is still open on the cell being entered.
                If (dgvCell.IsInEditMode) Then
                    dgvMultipliers.EndEdit()
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Attached to the multiplier editor in EditingControlShowing; the validator receives the
    ''' MultiplierMinValue and MultiplierMaxValue limits.
    ''' </summary>
    Private Sub CheckMultiplier(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        WIC.Common.InputValidator.ValidateDouble_KeyPress(sender, e, MultiplierMinValue, MultiplierMaxValue)
    End Sub

    ''' <summary>
    ''' Puts the full item list back on a drop-down cell once focus leaves it, undoing
    ''' DropDownPopulate's narrowed list, so the cell's stored value can still be found among its
    ''' items when it is drawn again.
    ''' </summary>
    Private Sub dgvMultipliers_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMultipliers.CellLeave
        Try
            If sender Is Nothing OrElse Not TypeOf (sender) Is DataGridView OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
                Exit Sub
            Else
                Dim grid As DataGridView = CType(sender, DataGridView)
                Dim dgvRow As DataGridViewRow = grid.Rows(e.RowIndex)
                Dim dgvCell As DataGridViewCell = grid.Rows(e.RowIndex).Cells(e.ColumnIndex)

                If Not (dgvCell.ReadOnly OrElse dgvCell.Frozen OrElse dgvCell.IsInEditMode) Then
                    Select Case grid.Columns(e.ColumnIndex).Name.ToUpper
                        Case dgvCols.Edit_Child
                            CType(dgvCell, DataGridViewComboBoxCell).DataSource = mFoodItem
                        Case dgvCols.Edit_Parent
                            CType(dgvCell, DataGridViewComboBoxCell).DataSource = mFoodItem
                    End Select
                End If

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvMultipliers_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMultipliers.CellValueChanged

        Try
            If sender Is Nothing OrElse Not TypeOf sender Is DataGridView OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
                Exit Sub
            Else
                Dim grid As DataGridView = CType(sender, DataGridView)
                Dim dgvRow As DataGridViewRow = grid.Rows(e.RowIndex)
                Dim dgvCell As DataGridViewCell = grid.Rows(e.RowIndex).Cells(e.ColumnIndex)

                ' Any change in the three edit columns marks the form as changed; changes to
                ' hidden cells such as category or state code do not.
                Select Case grid.Columns(e.ColumnIndex).Name.ToUpper
                    Case dgvCols.Edit_Multiplier
                        mHasChanges = True
                    Case dgvCols.Edit_Child
                        mHasChanges = True
                    Case dgvCols.Edit_Parent
                        mHasChanges = True
                End Select

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Handling this event replaces the grid's default error dialog with the form's own exception
    ''' handling.
    ''' </summary>
    Private Sub dgvMultipliers_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvMultipliers.DataError
        e.Cancel = False
        HandleException(e.Exception, Me.Text)
    End Sub

    ''' <summary>
    ''' The grid reuses editing controls between cells, so each handler is removed before it is
    ''' added to avoid attaching it twice. The multiplier editor gets the key-press range check; the
    ''' drop-downs have it removed so it applies only to the multiplier, while all three get the
    ''' Alt+D shortcut.
    ''' </summary>
    Private Sub dgvMultipliers_EditingControlShowing(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvMultipliers.EditingControlShowing
        Try
            If dgvMultipliers.CurrentCell IsNot Nothing Then

                Select Case dgvMultipliers.Columns(dgvMultipliers.CurrentCell.ColumnIndex).Name.ToUpper
                    Case dgvCols.Edit_Multiplier
                        ' Make sure that the event gets hooked up only once
                        RemoveHandler e.Control.KeyDown, AddressOf dgvMultipliers_KeyDown
                        AddHandler e.Control.KeyDown, AddressOf dgvMultipliers_KeyDown

                        RemoveHandler e.Control.KeyPress, AddressOf CheckMultiplier
                        AddHandler e.Control.KeyPress, AddressOf CheckMultiplier

                    Case dgvCols.Edit_Child, dgvCols.Edit_Parent
                        RemoveHandler e.Control.KeyDown, AddressOf dgvMultipliers_KeyDown
                        AddHandler e.Control.KeyDown, AddressOf dgvMultipliers_KeyDown

                        RemoveHandler e.Control.KeyPress, AddressOf CheckMultiplier

                End Select
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub

#End Region

#Region "Control Handlers"

    ''' <summary>
    ''' Saves only in AddMode or UpdateMode; in ViewOnly the button is hidden and a click would do
    ''' nothing.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim FoodInstrumentsData As WIC.FoodInstruments.dsDistFoodPriceMultiplier
        Dim dgvRow As DataGridViewRow
        Dim NewRow As dsDistFoodPriceMultiplier.FoodPriceMultiplierRow

        Try

            If Me.Mode = FormModeTypeEnum.UpdateMode OrElse Me.Mode = FormModeTypeEnum.AddMode Then

                Me.Cursor = Cursors.WaitCursor

                ' The open edit is ended first so a value still being typed is checked and saved.
                ' Verify then throws on incomplete rows, and the Catch below sets DialogResult
                ' None.
                dgvMultipliers.EndEdit()

                Me.Verify()

                ' A declined cross-check stops here with DialogResult None; the Finally still
                ' resumes painting.
                If mHasChanges Then
                    If Not CrossCheckDB() Then
                        Me.DialogResult = System.Windows.Forms.DialogResult.None
                        Exit Sub
                    End If
                End If


                ' The whole grid is sent as a new data set, one row per committed grid row, with
                ' the columns of the inactive mode set to Nothing and the current user's name on
                ' each row.
                If mHasChanges Then
                    FoodInstrumentsData = New dsDistFoodPriceMultiplier

                    For Each dgvRow In dgvMultipliers.Rows
                        If Not dgvRow.IsNewRow Then
                            NewRow = CType(FoodInstrumentsData.FoodPriceMultiplier.NewRow, dsDistFoodPriceMultiplier.FoodPriceMultiplierRow)

                            If UsePriceSurveyByDistributionItem Then
                                NewRow.DistributionItemId = CStr(dgvRow.Cells(dgvCols.ParentFoodItemID).Value)
                                NewRow.ChildDistributionItemId = CStr(dgvRow.Cells(dgvCols.ChildFoodItemID).Value)

                                NewRow.UPCCode = Nothing
                                NewRow.ChildUPCCode = Nothing
                                NewRow.StateCode = Nothing
                            ElseIf UsePriceSurveyByUPC Then
                                NewRow.DistributionItemId = Nothing
                                NewRow.ChildDistributionItemId = Nothing

                                NewRow.UPCCode = CStr(dgvRow.Cells(dgvCols.ParentUPCCode).Value)
                                NewRow.ChildUPCCode = CStr(dgvRow.Cells(dgvCols.ChildUPCCode).Value)
                                NewRow.StateCode = CStr(dgvRow.Cells(dgvCols.StateCode).Value)
                            End If

                            ' The multiplier goes as text, converted from the cell's value with
                            ' CStr.
                            NewRow.Multiplier = CStr(dgvRow.Cells(dgvCols.Multiplier).Value)
                            NewRow.UserId = ApplicationManager.CurrentStaffMember.Identity.Name.ToString

                            FoodInstrumentsData.FoodPriceMultiplier.Rows.Add(NewRow)
                        End If
                    Next

                    ' When every row has been deleted, one row with IDs of "-1" and an empty
                    ' multiplier is sent instead, so the save call never receives an empty table.
                    If FoodInstrumentsData.FoodPriceMultiplier.Rows.Count = 0 Then
                        NewRow = CType(FoodInstrumentsData.FoodPriceMultiplier.NewRow, dsDistFoodPriceMultiplier.FoodPriceMultiplierRow)

                        If UsePriceSurveyByDistributionItem Then
                            NewRow.DistributionItemId = "-1"
                            NewRow.ChildDistributionItemId = "-1"

                            NewRow.UPCCode = Nothing
                            NewRow.ChildUPCCode = Nothing
                            NewRow.StateCode = Nothing

                        ElseIf UsePriceSurveyByUPC Then
                            NewRow.DistributionItemId = Nothing
                            NewRow.ChildDistributionItemId = Nothing

                            NewRow.UPCCode = "-1"
                            NewRow.ChildUPCCode = "-1"
                            NewRow.StateCode = Nothing

                        End If

                        NewRow.Multiplier = String.Empty
                        NewRow.UserId = ApplicationManager.CurrentStaffMember.Identity.Name.ToString

                        FoodInstrumentsData.FoodPriceMultiplier.Rows.Add(NewRow)
                    End If

                    Instance.FoodInstrumentServiceAgent().SaveVendorFoodPriceMultiplier(FoodInstrumentsData)

                    ' Cleared before Close so the FormClosing handler does not ask to save again.
                    mHasChanges = False
                End If

                ' Reached without saving when nothing changed, so OK still closes the form with
                ' DialogResult OK.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        Catch ex As Exception
            Me.DialogResult = System.Windows.Forms.DialogResult.None

            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default

            ' Painting is resumed on every path, covering the case where Verify threw while
            ' painting was suspended.
            dgvMultipliers.ResumePaint()
        End Try

    End Sub

    ''' <summary>
    ''' Closing goes through FormClosing, which asks about unsaved changes.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub cboFoodCategory_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFoodCategory.SelectedValueChanged

        Try
            ' Each category change refilters the grid through RefreshGrid, which verifies rows
            ' before switching and restores the old category if they fail.
            RefreshGrid()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Alt+D with neither Ctrl nor Shift deletes the current row; this handler is also attached to
    ''' editing controls in EditingControlShowing, so the shortcut works while a cell is being
    ''' edited.
    ''' </summary>
    Private Sub dgvMultipliers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvMultipliers.KeyDown
        Try
            If e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
                Select Case e.KeyCode
                    Case Keys.D
                        DeleteRow(dgvMultipliers.CurrentRow)
                        e.Handled = True
                End Select
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

End Class
