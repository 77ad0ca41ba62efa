' Provides a Windows Forms screen for maintaining reference dictionary items, grouped by category.
' LoadData fetches the categories and every item from the system service as XML and binds the
' categories to the combo box. Choosing a category first runs CheckDataChanges, which offers to
' save or revert pending edits in the grid, and then runs CheckCategoryPermission. The grid always
' shows mDisplayedDictionaryListItems, the subset of the master list mDictionaryListItems for one
' category. Add, edit and delete change that subset in memory; a save sends it to the service and
' merges the returned items back into the master list.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Rule
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports System.Windows.Forms
Imports WIC.Shared.Security
Imports WIC.LocalCache

Public Class frmManagerReferenceDictionaryItems
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Master list of items for all categories. After a save through CheckDataChanges, the entries
    ''' for the saved category are replaced by the items the service returns.
    ''' </summary>
    Private mDictionaryListItems As New ReferenceDictionaryItems
    ''' <summary>
    ''' Items for the current category only. This is the grid's data source and the list that add,
    ''' edit, delete and the saves work on; it is serialized as a whole.
    ''' </summary>
    Private mDisplayedDictionaryListItems As New ReferenceDictionaryItems
    Private mOrigDictionaryListItems As New ReferenceDictionaryItems
    ''' <summary>
    ''' Category whose items were last filtered into the grid. CheckDataChanges puts the combo box
    ''' back to this value when the user cancels the save prompt.
    ''' </summary>
    Private mOrigCategoryValue As String
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Categories bound to the combo box. The add and edit handlers index this list with the
    ''' combo's SelectedIndex, which works because the same list is the combo's DataSource and so
    ''' has the same order.
    ''' </summary>
    Private mRefDictionaryCategories As New RefDictionaryCategories
    ''' <summary>
    ''' Feature that controls access to the selected category. CheckCategoryPermission sets it, and
    ''' CheckPermission reads it. FeatureTypeEnum.NONE skips the category-level check.
    ''' </summary>
    Private mCategoryFeature As FeatureTypeEnum

    ' Form literals
    Private Const FormTitle As String = "Reference Dictionary"

    ' Table constants
    Private Const TableName As String = "ReferenceDictionaryItems"
    ''' <summary>
    ''' Each MappingName constant must match a property name on the item class so that its grid
    ''' column binds to data. The width constants are in pixels.
    ''' </summary>
    Private Const ExternalIDColumnHeading As String = "Value"
    Private Const ExternalIDMappingName As String = "ExternalId"
    Private Const ExternalIDColumnWidth As Integer = 50
    Private Const DescriptionColumnHeading As String = "Description"
    Private Const DescriptionMappingName As String = "Description"
    Private Const DescriptionColumnWidth As Integer = 270
    Private Const SortValueColumnHeading As String = "Sort Order"
    Private Const SortValueMappingName As String = "SortValue"
    Private Const SortValueColumnWidth As Integer = 75
    Private Const ActiveColumnHeading As String = "Active"
    Private Const ActiveMappingName As String = "IsActiveInChar"
    Private Const ActiveColumnWidth As Integer = 75

    ''' <summary>
    ''' Category that LoadData filters out when BusinessRules.IncludeNotesSubject returns False.
    ''' </summary>
    Private Const NotesSubjectCategory As String = "NOTESUBJECT"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Property CategoryFeature() As FeatureTypeEnum
        Get
            Return mCategoryFeature
        End Get
        Set(ByVal Value As FeatureTypeEnum)
            mCategoryFeature = Value
        End Set
    End Property

    ''' <summary>
    ''' Creates the ResourceManager again if the field was set to Nothing, so callers never get
    ''' Nothing back.
    ''' </summary>
    Private ReadOnly Property ResourceManager() As ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New ResourceManager
            End If

            Return mResourceManager
        End Get
    End Property

    ''' <summary>
    ''' Runs two service calls in order. The categories are translated first and, depending on the
    ''' notes-subject business rule, either kept whole or filtered. Then every item for every
    ''' category is loaded into the master list. Any exception is passed up to Initialize, and from
    ''' there the Load handler reports it.
    ''' </summary>
    Private Sub LoadData()
        Try
            Dim lobjTranslator As New Translator
            Dim lstrXML As String
            Dim lobjBook As New RefDictionaryCategory
            Dim lobjBooks As New RefDictionaryCategories
            lstrXML = WIC.ServiceAgents.ServiceInstance.SystemServices().GetReferenceDictionaryCategories()

            lobjTranslator.fromXML(lstrXML, lobjBooks)

            If BusinessRules.IncludeNotesSubject() Then
                mRefDictionaryCategories = lobjBooks
                lobjBooks = Nothing
            Else
                Dim lobjFilters As New Filters
                ' A NOT_EQUAL_TO filter keeps every category except NOTESUBJECT. Search returns a
                ' new collection and leaves lobjBooks as it was.
                lobjFilters.Add(New Filter("Category", OperatorType.NOT_EQUAL_TO, NotesSubjectCategory), ComparerType.AND_)
                mRefDictionaryCategories = lobjBooks.Search(lobjFilters)
                lobjFilters = Nothing
                lobjBooks = Nothing
            End If
            lobjTranslator = New Translator
            lstrXML = WIC.ServiceAgents.ServiceInstance.SystemServices().GetReferenceDictionaryItems()
            lobjTranslator.fromXML(lstrXML, mDictionaryListItems)

            Dim lobjFilters1 As New Filters

            ' Setting DataSource raises SelectedValueChanged. The handler is detached here so that
            ' the change check and the permission check do not run while the combo is only half
            ' bound.
            RemoveHandler cboCategory.SelectedValueChanged, AddressOf cboCategory_Click
            With cboCategory
                ' A fresh BindingContext gives the combo its own currency manager, so its position
                ' is kept apart from other controls on the form.
                .BindingContext = New BindingContext
                .DisplayMember = "Category"
                .ValueMember = "Category"
                .DataSource = mRefDictionaryCategories
            End With
            AddHandler cboCategory.SelectedValueChanged, AddressOf cboCategory_Click
        Catch leException As Exception
            Throw leException
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the grid. When isCategoryChanged is True, the master list is filtered again by the
    ''' combo text and the category is recorded. When it is False, the existing displayed list is
    ''' reused, which the add, edit and delete handlers need so their in-memory changes are kept.
    ''' For example, if the combo shows "VNDTITLE", only items whose Category is "VNDTITLE" are
    ''' shown, sorted by SortValue.
    ''' </summary>
    Private Sub DisplayData(ByVal isCategoryChanged As Boolean)
        Dim lobjFilters As New Filters

        ' The data source is cleared first, and a new BindingContext is set below, so the grid
        ' rebinds even when the same list object is assigned again.
        dgReferenceDictionary.DataSource = Nothing

        If isCategoryChanged Then
            lobjFilters.Add(New Filter("Category", OperatorType.EQUAL, cboCategory.Text), ComparerType.AND_)
            mDisplayedDictionaryListItems = mDictionaryListItems.Search(lobjFilters)

            ' save off the original category value on grid display
            mOrigCategoryValue = CStr(cboCategory.SelectedValue)
        End If

        ' Sorts on every call, so an added item or a changed SortValue takes its place in the
        ' order before the grid is redrawn.
        mDisplayedDictionaryListItems.Sort(SortValueMappingName, SortDirection.ASCENDING)

        dgReferenceDictionary.BindingContext = New BindingContext
        dgReferenceDictionary.DataSource = mDisplayedDictionaryListItems
        dgReferenceDictionary.Refresh()

        If Not (mDisplayedDictionaryListItems.Count <= 0) Then
            ' Selecting row 0 resets the current row. The edit handler therefore saves and
            ' restores its own row index around this call.
            dgReferenceDictionary.Select(0)
        End If

        ' Edit and delete need at least one visible row. Add only needs a category to be selected.
        If dgReferenceDictionary.VisibleRowCount <= 0 Then
            btnEditDictionaryListItem.Enabled = False
            btnDeleteDictionaryListItem.Enabled = False
        Else
            btnEditDictionaryListItem.Enabled = True
            btnDeleteDictionaryListItem.Enabled = True
        End If

        If cboCategory.SelectedValue Is Nothing OrElse cboCategory.SelectedValue.Trim = "" Then
            btnAddDictionaryListItem.Enabled = False
        Else
            btnAddDictionaryListItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The table style must be added before any data is bound so the grid uses the configured
    ''' columns. Setting SelectedIndex to -1 at the end leaves no category chosen. If a category was
    ''' selected, this also raises SelectedValueChanged and so runs the change check and the
    ''' permission check against the blank selection.
    ''' </summary>
    Private Sub Initialize()
        Me.Text = FormTitle
        Me.Icon = ResourceManager.GetIcon(4127)
        Me.SetDataGridTableStyle()
        LoadData()
        DisplayData(True)
        cboCategory.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Builds a read-only table style. Its mapping name must match the bound collection's mapping
    ''' name, or the DataGrid ignores it and shows default columns. RowHeadersVisible is set twice,
    ''' and the last value, False, is the one that takes effect.
    ''' </summary>
    Private Sub SetDataGridTableStyle()
        Dim lstrFormat As String = ""
        Dim llngAlignment As HorizontalAlignment = HorizontalAlignment.Left
        Dim llngReadOnly As Boolean = False

        Dim grdTableStyle As New DataGridTableStyle
        grdTableStyle.MappingName = TableName
        grdTableStyle.RowHeadersVisible = True
        grdTableStyle.ReadOnly = True
        grdTableStyle.RowHeadersVisible = False

        GuiUtils.AddColumnToTableStyle(grdTableStyle, ExternalIDMappingName, ExternalIDColumnHeading, ExternalIDColumnWidth, lstrFormat, llngAlignment, llngReadOnly)
        GuiUtils.AddColumnToTableStyle(grdTableStyle, DescriptionMappingName, DescriptionColumnHeading, DescriptionColumnWidth, lstrFormat, llngAlignment, llngReadOnly)
        GuiUtils.AddColumnToTableStyle(grdTableStyle, SortValueMappingName, SortValueColumnHeading, SortValueColumnWidth, lstrFormat, llngAlignment, llngReadOnly)
        GuiUtils.AddColumnToTableStyle(grdTableStyle, ActiveMappingName, ActiveColumnHeading, ActiveColumnWidth, lstrFormat, llngAlignment, llngReadOnly)

        grdTableStyle.AllowSorting = True
        grdTableStyle.ReadOnly = True
        dgReferenceDictionary.TableStyles.Add(grdTableStyle)
        dgReferenceDictionary.AllowNavigation = False
    End Sub

    Private Sub frmManageDictionaryListItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' Help file path is built from the application base directory.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        Try
            dgReferenceDictionary.BindingContext = New BindingContext
            Initialize()
        Catch loException As Exception
            HandleException(loException, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Adding needs UPDATE access to reference dictionary maintenance, plus the category-level
    ''' check that CheckPermission("add") makes against CREATE. The dialog gets a new item with its
    ''' category preset, the displayed list and the matching category object. Exceptions and
    ''' permission failures reach HandleException, and the cursor is reset in Finally.
    ''' </summary>
    Private Sub btnAddDictionaryListItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDictionaryListItem.Click
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.REFERENCEDICTIONARYMAINTENANCE) Then
                CheckPermission("add")
                Me.Cursor = Cursors.WaitCursor

                Dim lobjUpdateReferenceDictionaryItem As New frmUpdateReferenceDictionary
                lobjUpdateReferenceDictionaryItem.FormMode = FormModeTypeEnum.UPDATE_MODE
                lobjUpdateReferenceDictionaryItem.SelectedReferenceDictionaryItem = New ReferenceDictionaryItem
                lobjUpdateReferenceDictionaryItem.DisplayedDictionaryItems = mDisplayedDictionaryListItems
                lobjUpdateReferenceDictionaryItem.SelectedReferenceDictionaryItem.Category = cboCategory.Text

                lobjUpdateReferenceDictionaryItem.RefDictionaryCategory = mRefDictionaryCategories(cboCategory.SelectedIndex)

                If lobjUpdateReferenceDictionaryItem.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' An accepted item goes into both the master list and the displayed list. Then
                    ' DisplayData(False) shows it without filtering again, which would otherwise
                    ' drop the displayed list and lose unsaved changes.
                    mDictionaryListItems.Add(lobjUpdateReferenceDictionaryItem.SelectedReferenceDictionaryItem)

                    mDisplayedDictionaryListItems.Sort(SortValueMappingName, SortDirection.ASCENDING)

                    mDisplayedDictionaryListItems.Add(lobjUpdateReferenceDictionaryItem.SelectedReferenceDictionaryItem)

                    DisplayData(False)
                End If
            Else
                MsgBox(ResourceManager.GetString(5109, _
                                                 New String() {"add", FormTitle}), _
                MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch loException As Exception
            HandleException(loException, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The dialog edits the object at the grid's current row, and the row index is saved first.
    ''' After the rebind, that same row is selected again instead of row 0.
    ''' </summary>
    Private Sub btnEditDictionaryListItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditDictionaryListItem.Click
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.REFERENCEDICTIONARYMAINTENANCE) Then
                If dgReferenceDictionary.VisibleRowCount > 0 Then
                    CheckPermission("edit")

                    Me.Cursor = Cursors.WaitCursor

                    Dim liIndex As Integer = dgReferenceDictionary.CurrentCell.RowNumber
                    Dim lobjUpdateReferenceDictionaryItem As New frmUpdateReferenceDictionary
                    lobjUpdateReferenceDictionaryItem.FormMode = FormModeTypeEnum.EDIT_MODE
                    lobjUpdateReferenceDictionaryItem.SelectedReferenceDictionaryItem = mDisplayedDictionaryListItems.Item(dgReferenceDictionary.CurrentCell.RowNumber)
                    lobjUpdateReferenceDictionaryItem.DisplayedDictionaryItems = mDisplayedDictionaryListItems

                    lobjUpdateReferenceDictionaryItem.RefDictionaryCategory = mRefDictionaryCategories(cboCategory.SelectedIndex)

                    If lobjUpdateReferenceDictionaryItem.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' Writes the returned item back into the same position in the displayed
                        ' list, through its ArrayList view.
                        CType(mDisplayedDictionaryListItems, ArrayList)(dgReferenceDictionary.CurrentCell.RowNumber) = lobjUpdateReferenceDictionaryItem.SelectedReferenceDictionaryItem
                        lobjUpdateReferenceDictionaryItem.Dispose()

                        DisplayData(False)

                        dgReferenceDictionary.Select(liIndex)
                    End If
                End If
            Else
                MsgBox(ResourceManager.GetString(5109, _
                                       New String() {"edit", FormTitle}), _
                MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch loException As Exception
            HandleException(loException, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the current row after the permission checks, a refusal for system-defined items, and
    ''' a Yes/No confirmation whose default button is No.
    ''' </summary>
    Private Sub btnDeleteDictionaryListItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDictionaryListItem.Click
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.REFERENCEDICTIONARYMAINTENANCE) Then
                If dgReferenceDictionary.VisibleRowCount > 0 Then

                    CheckPermission("delete")
                    Me.Cursor = Cursors.WaitCursor

                    If mDisplayedDictionaryListItems.Item(dgReferenceDictionary.CurrentCell.RowNumber).IsSystemDefined Then
                        MsgBox("This item is system defined and cannot be deleted.", _
                                     MsgBoxStyle.Exclamation, Me.Text)
                    Else
                        If MsgBox(ResourceManager.GetString(10379), _
                                   MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, Me.Text) = _
                                   MsgBoxResult.Yes Then
                            ' An item that was never saved is just removed from the list. A saved
                            ' item goes through Delete instead. CheckDataChanges looks at the
                            ' collection's DeletedItems when it decides whether to prompt for a
                            ' save.
                            If mDisplayedDictionaryListItems.Item(dgReferenceDictionary.CurrentCell.RowNumber).IsNew Then
                                mDisplayedDictionaryListItems.RemoveAt(dgReferenceDictionary.CurrentCell.RowNumber)
                            Else
                                mDisplayedDictionaryListItems.Delete(dgReferenceDictionary.CurrentCell.RowNumber)
                            End If
                            DisplayData(False)
                        End If
                    End If
                End If
            Else
                MsgBox(ResourceManager.GetString(5109, _
                                        New String() {"delete", FormTitle}), _
                MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch leException As Exception
            HandleException(leException, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' When this runs, the combo already shows the new category. CheckDataChanges runs first so
    ''' that pending edits to the old displayed list are saved or reverted before the grid is
    ''' filtered again. Only after that is access to the new category checked.
    ''' </summary>
    Private Sub cboCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedValueChanged
        Try
            CheckDataChanges()
            CheckCategoryPermission()
        Catch leException As Exception
            HandleException(leException, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Maps an action to an access level: "view" needs QUERY, "edit" and "delete" need UPDATE, and
    ''' "add" needs CREATE. Any other string stays at NONE. If the category has a feature and the
    ''' user lacks that level, the grid is hidden (for "view" only) and a business exception is
    ''' raised with a message naming the action and the category. Otherwise the grid is made
    ''' visible.
    ''' </summary>
    Public Sub CheckPermission(ByVal action As String)
        Dim lenumAccessLevel As AccessLevelTypeEnum = AccessLevelTypeEnum.NONE

        Select Case action
            Case "view"
                lenumAccessLevel = AccessLevelTypeEnum.QUERY
            Case "delete", "edit"
                lenumAccessLevel = AccessLevelTypeEnum.UPDATE
            Case "add"
                lenumAccessLevel = AccessLevelTypeEnum.CREATE
        End Select

        If CategoryFeature <> FeatureTypeEnum.NONE AndAlso Not ApplicationManager.CurrentStaffMember.HasPermission(lenumAccessLevel, CategoryFeature) Then
            ' user does not have permission
            If action = "view" Then
                Me.dgReferenceDictionary.Visible = False
            End If
            Dim lstrMessage As String = String.Format(ResourceManager.GetString(5112), action, cboCategory.SelectedValue)
            RaiseBusinessException(LevelTypeEnum.ERROR, lstrMessage, "", "")
        Else
            Me.dgReferenceDictionary.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Maps the selected category to its feature. The value is uppercased, so "vndtitle" matches
    ''' "VNDTITLE". When nothing is selected, the string stays Nothing and falls to Case Else, which
    ''' gives NONE. After that it checks view permission.
    ''' </summary>
    Private Sub CheckCategoryPermission()
        Dim lstrCategory As String = Nothing
        If Me.cboCategory.SelectedIndex >= 0 Then
            lstrCategory = "" & cboCategory.SelectedValue
            lstrCategory = lstrCategory.ToUpper()
        End If

        Select Case lstrCategory
            Case "VNDCOMPBUYDONEBY"
                CategoryFeature = FeatureTypeEnum.VNDCOMPBUYDONEBY
            Case "SNAPACTION"
                CategoryFeature = FeatureTypeEnum.SNAPACTION
            Case "VNDSURVEYREJECTRSN"
                CategoryFeature = FeatureTypeEnum.VNDSURVEYREJECTRSN
            Case "VNDPHONETYPE"
                CategoryFeature = FeatureTypeEnum.VNDPHONETYPE
            Case "VNDCOMPBUYFOODDISP"
                CategoryFeature = FeatureTypeEnum.VNDCOMPBUYFOODDISP
            Case "VNDREFERTOOTHERORG"
                CategoryFeature = FeatureTypeEnum.VNDREFERTOOTHERORG
            Case "VNDCORRECTIVEACTION"
                CategoryFeature = FeatureTypeEnum.VNDCORRECTIVEACTION
            Case "VNDCLAIMREASON"
                CategoryFeature = FeatureTypeEnum.VNDCLAIMREASON
            Case "VNDCOMPBUYFISTATUS"
                CategoryFeature = FeatureTypeEnum.VNDCOMPBUYFISTATUS
            Case "VNDCOMPINVESTSTATUS"
                CategoryFeature = FeatureTypeEnum.VNDCOMPINVESTSTATUS
            Case "VNDDOCUMENTTYPE"
                CategoryFeature = FeatureTypeEnum.VNDDOCUMENTTYPE
            Case "VNDRTRNRSN"
                CategoryFeature = FeatureTypeEnum.VNDRTRNRSN
            Case "VNDTERMRSN"
                CategoryFeature = FeatureTypeEnum.VNDTERMRSN
            Case "VNDTITLE"
                CategoryFeature = FeatureTypeEnum.VNDTITLE
            Case "VNDVLTNRPTCRITERION"
                CategoryFeature = FeatureTypeEnum.VNDVLTNRPTCRITERION
            Case Else
                CategoryFeature = FeatureTypeEnum.NONE
        End Select

        CheckPermission("view")
    End Sub

    ''' <summary>
    ''' Decides whether the displayed list has pending changes: any new or changed item, otherwise
    ''' the deleted-items test. If so, it asks the user to choose Yes, No or Cancel. When there are
    ''' no changes, it just filters the grid again for the category now selected.
    ''' </summary>
    Private Sub CheckDataChanges()
        Dim lblnDataChanged As Boolean
        Dim lintResponse As Short

        Dim lstrSaveString As New System.Text.StringBuilder

        'Check for data changes
        If Not mDisplayedDictionaryListItems Is Nothing Then
            ' check displayed dictionary items for new and changed items
            For Each lobjDictionaryListItem As ReferenceDictionaryItem In mDisplayedDictionaryListItems
                If lobjDictionaryListItem.IsNew OrElse lobjDictionaryListItem.PropertyValuesHaveChanged() Then
                    lblnDataChanged = True
                    Exit For
                End If
            Next
            ' if no changed items, then check deleted items
            If Not lblnDataChanged Then
                If Not mDisplayedDictionaryListItems.DeletedItems Is Nothing _
                        AndAlso mDisplayedDictionaryListItems.Count > 0 Then
                    lblnDataChanged = True
                End If
            End If

            If lblnDataChanged Then

                lintResponse = MessageBox.Show("Do you want to save?", Me.Text, MessageBoxButtons.YesNoCancel)

                If lintResponse = Windows.Forms.DialogResult.Yes Then

                    ' On Yes, the whole displayed list is sent to the service, and the response is
                    ' read into a fresh displayed list.
                    Dim lobjTranslator As New Translator
                    Dim lstrXML As String = ""

                    lobjTranslator.toXML(mDisplayedDictionaryListItems, lstrXML)
                    lstrXML = WIC.ServiceAgents.ServiceInstance.SystemServices().SaveReferenceDictionaryItems(lstrXML)
                    mDisplayedDictionaryListItems = New ReferenceDictionaryItems
                    lobjTranslator = New Translator
                    lobjTranslator.fromXML(lstrXML, mDisplayedDictionaryListItems)

                    ' Removes from the master list every item in the category of the first
                    ' returned item. It walks backwards so that RemoveAt does not shift items that
                    ' are not yet checked. AddRange then puts in the saved versions with any IDs
                    ' or values set by the service.
                    For lintStart As Short = mDictionaryListItems.Count - 1 To 0 Step -1
                        If mDictionaryListItems(lintStart).Category = mDisplayedDictionaryListItems(0).Category Then
                            mDictionaryListItems.RemoveAt(lintStart)
                        End If
                    Next

                    mDictionaryListItems.AddRange(mDisplayedDictionaryListItems)
                    ' Filters again by the combo's current text, which already shows the newly
                    ' chosen category, not the one that was just saved.
                    DisplayData(True)

                ElseIf lintResponse = Windows.Forms.DialogResult.No Then

                    ' On No, each changed or new item is rolled back field by field. Each property
                    ' found by reflection gets its OriginalValue back, converted for String, Int32
                    ' and Boolean properties. Properties of any other type are left as they are.
                    For Each lobjDictionaryListItem As ReferenceDictionaryItem In mDisplayedDictionaryListItems
                        If lobjDictionaryListItem.IsNew Or lobjDictionaryListItem.PropertyValuesHaveChanged Then
                            For lintItemStart As Integer = 0 To lobjDictionaryListItem.FieldValues.Count - 1
                                Dim lpinfPropInfo As System.Reflection.PropertyInfo = lobjDictionaryListItem.GetType().GetProperty(lobjDictionaryListItem.FieldValues(lintItemStart).PropertyName)
                                If lpinfPropInfo.PropertyType.ToString() = "System.String" Then
                                    lobjDictionaryListItem.SetValue(lobjDictionaryListItem.FieldValues(lintItemStart).PropertyName, lobjDictionaryListItem.FieldValues(lintItemStart).OriginalValue)
                                ElseIf lpinfPropInfo.PropertyType.ToString() = "System.Int32" Then
                                    lobjDictionaryListItem.SetValue(lobjDictionaryListItem.FieldValues(lintItemStart).PropertyName, Convert.ToInt32(lobjDictionaryListItem.FieldValues(lintItemStart).OriginalValue))
                                ElseIf lpinfPropInfo.PropertyType.ToString() = "System.Boolean" Then
                                    lobjDictionaryListItem.SetValue(lobjDictionaryListItem.FieldValues(lintItemStart).PropertyName, CBool(lobjDictionaryListItem.FieldValues(lintItemStart).OriginalValue))
                                End If
                            Next lintItemStart
                        End If
                    Next
                    DisplayData(True)
                Else
                    'cancel- restore previous category value
                    cboCategory.SelectedValue = mOrigCategoryValue
                End If
            Else
                ' no changes detected, just display the grid
                DisplayData(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Serializes the displayed list, saves it through the service, and reads the response back
    ''' into the same collection object. Errors are thrown again to the caller.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim lobjTranslator As New Translator
        Dim lstrXML As String = ""

        Try
            lobjTranslator.toXML(mDisplayedDictionaryListItems, lstrXML)
            lstrXML = WIC.ServiceAgents.ServiceInstance.SystemServices().SaveReferenceDictionaryItems(lstrXML)
            lobjTranslator.fromXML(lstrXML, mDisplayedDictionaryListItems)
        Catch loException As Exception
            Throw loException
        End Try
    End Sub
    ''' <summary>
    ''' Cancel runs the same save, discard or cancel prompt as a category change, so pending edits
    ''' are not dropped without asking.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        CheckDataChanges()
    End Sub
End Class
