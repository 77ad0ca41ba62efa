' Lets the user edit a grid of retail items, each tied to a distribution item picked from a combo
' column, with a food category combo that narrows which items are shown. Load fetches both tables
' from the vendor services, binds the grid to the retail items' DefaultView, and makes the
' distribution cell read-only on rows the service reports as in use. A category change filters the
' distribution items and then filters the retail items to those whose distribution item is still
' listed. Grid edits and deletes set mHasChanges. Save and category changes run Verify, which
' marks bad cells and throws FormVerificationException; only after a save succeeds are the changed
' rows sent and the form closed with OK.
Imports System.Text
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.NavigationUtil
Imports WIC.Common
Imports WIC.ServiceAgents

Public Class frmManageRetailItems

#Region "Constants"
    ''' <summary>
    ''' Lower and upper bounds passed to the Size key press validator in CheckSize.
    ''' </summary>
    Private Const MinSizeValue As Double = 0.0
    Private Const MaxSizeValue As Double = 1000.0
    ''' <summary>
    ''' Format given to a Size value once it changes, so 2.5 is stored as "2.50".
    ''' </summary>
    Private Const SizeFormat As String = "###0.00"
    Private Const LargeEditCellCount As Integer = 2
    Private Const SizeWidth As Integer = 125 'adjust size buffer
    Private Const DeleteWidth As Integer = 60
#End Region

#Region "Member Variables"
    ''' <summary>
    ''' Distribution items with a blank row at index 0; its DefaultView feeds the combo column and
    ''' takes the category filter.
    ''' </summary>
    Private mDistributionItems As DataTable
    ''' <summary>
    ''' WithEvents so that mRetailItems_ColumnChanging can fill in defaults for values proposed as
    ''' Nothing.
    ''' </summary>
    Private WithEvents mRetailItems As DataTable
    ''' <summary>
    ''' Reused buffer for the quoted ID list that builds the retail item filter; its length is reset
    ''' to zero before each build.
    ''' </summary>
    Private ids As New StringBuilder
    ''' <summary>
    ''' Set by any edit or delete in the grid and cleared only after a successful save; Save and
    ''' FormClosing both do nothing unless it is True.
    ''' </summary>
    Private mHasChanges As Boolean = False
    ''' <summary>
    ''' Integer.MinValue means no category has been seen yet, so the first change is recorded
    ''' without running Verify; after that it holds the index to return to when Verify fails.
    ''' </summary>
    Private mLastCategoryIndex As Integer = Integer.MinValue
#End Region

#Region "Properties"
    Private ReadOnly Property LargeEditWidth() As Integer
        Get
            Return CType(((dgvRetailItems.Width - SizeWidth - DeleteWidth) - 1.25 * SystemInformation.VerticalScrollBarWidth) / 2, Integer)
        End Get
    End Property
#End Region

#Region "Form Level Methods"
    ''' <summary>
    ''' Asks about unsaved changes only when mHasChanges is set; otherwise the close goes ahead.
    ''' </summary>
    Private Sub frmManageRetailItems_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If mHasChanges Then
                ' display the save changes message
                Select Case AskSaveChanges(ResourceManager.GetString(10640D, Nothing), Me.Text)
                    Case System.Windows.Forms.DialogResult.Yes
                        'user answer "Yes" and want to save
                        e.Cancel = True
                        ' The close stays cancelled unless the save reaches DialogResult OK; a
                        ' Verify failure or a service error leaves DialogResult at None and the
                        ' form open. The save's own Close call passes straight through here,
                        ' because mHasChanges is already False by then.
                        btnSave.PerformClick()
                        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
                            e.Cancel = False
                        End If
                    Case System.Windows.Forms.DialogResult.No
                        'user dont want to save the changes
                        e.Cancel = False
                    Case Else
                        e.Cancel = True
                End Select
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
#End Region

#Region "General Form Functions"
    Private Sub frmManageRetailItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Set help provider information.
            HelpProvider1.HelpNamespace = (AppDomain.CurrentDomain.BaseDirectory() + "..\help\Vendor.chm")
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "18400")

            'Load Retail Items
            mRetailItems = ServiceInstance.VendorServices().GetRetailItems()
            ' RetailItemID becomes the primary key and counts down from -1, so new rows get -1, -2
            ' and so on.
            Dim pkeys(0) As DataColumn
            pkeys(0) = mRetailItems.Columns("RetailItemID")
            With mRetailItems.Columns("RetailItemID")
                .AllowDBNull = True
                .AutoIncrement = True
                .AutoIncrementSeed = -1
                .AutoIncrementStep = -1
            End With

            mRetailItems.PrimaryKey = pkeys
            ' A new item is active from the start (Mono tells of the row added before the new row below it, where the
            ' UserAddedRow handler never finds it to give it "Y").
            mRetailItems.Columns("Active").DefaultValue = "Y"

            'Load Distribution Items
            mDistributionItems = Instance.VendorServicesAgent().GetDistributionItems().Tables(0)

            ' An empty distribution choice at index 0 with ID 0; its empty category lets it
            ' through every category filter, and Verify treats its blank text as a missing value.
            Dim row As DataRow = mDistributionItems.NewRow()
            row("BASEFOODCATEGORYID") = String.Empty
            row("DISTRIBUTIONITEMID") = 0
            row("DESCRIPTION") = ""
            mDistributionItems.Rows.InsertAt(row, 0)


            dgvRetailItems.AutoGenerateColumns = False
            colRetailItemID.DataPropertyName = "RetailItemID"
            colDescription.DataPropertyName = "Description"
            colSize.DataPropertyName = "Size"
            colActive.DataPropertyName = "Active"

            ' The combo column stores DISTRIBUTIONITEMID and shows DESCRIPTION, drawing from the
            ' filtered distribution view.
            colDistributionItem.CellTemplate = New WIC.Windows.Common.DataGridViewValueComboBoxCell
            colDistributionItem.DataPropertyName = "DISTRIBUTIONITEMID"
            colDistributionItem.DisplayMember = "DESCRIPTION"
            colDistributionItem.ValueMember = "DISTRIBUTIONITEMID"
            colDistributionItem.DataSource = mDistributionItems.DefaultView

            Dim cboDataSet As New DataSet()

            'Load the combo boxes
            'Base Food Category Combo Box
            cboDataSet = Instance.VendorServicesAgent.GetBaseFoodCategories()
            ' An "ALL" entry with an empty value at index 0; the category handler treats
            ' SelectedIndex 0 as no filter.
            Dim newrow As DataRow = cboDataSet.Tables(0).NewRow()
            newrow(0) = ""
            newrow(1) = "ALL"
            cboDataSet.Tables(0).Rows.InsertAt(newrow, 0)
            cboFoodCategory.DisplayMember = "Description"
            cboFoodCategory.ValueMember = "BaseFoodCategoryId"
            cboFoodCategory.DataSource = cboDataSet.Tables(0)

            ' Bound to the view rather than the table, so RowFilter changes decide which rows the
            ' grid shows.
            dgvRetailItems.DataSource = mRetailItems.DefaultView

            ' Tags are set to control names for top-level controls and their direct children only,
            ' two levels deep.
            For Each ctl As Control In Me.Controls
                ctl.Tag = ctl.Name
                If ctl.HasChildren Then
                    For Each ctl2 As Control In ctl.Controls
                        ctl2.Tag = ctl2.Name
                    Next
                End If
            Next

            ' Sorting is turned off so grid row indexes keep matching mRetailItems.DefaultView
            ' indexes, which the delete handler relies on.
            For Each column As DataGridViewColumn In dgvRetailItems.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            dgvRetailItems.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            disableInUseRows()
        Catch ex As Exception
            ' When loading fails, every top-level control is disabled and only Close is turned
            ' back on, so the user can do nothing but leave.
            For Each ctl As Control In Me.Controls
                ctl.Enabled = False
            Next
            btnClose.Enabled = True

            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Makes one IsRetailItemInUse service call for each existing row, keyed on the row's
    ''' RetailItemID cell. An item that is in use keeps its distribution item, because that cell
    ''' becomes read-only.
    ''' </summary>
    Private Sub disableInUseRows()
        For Each inRow As DataGridViewRow In dgvRetailItems.Rows
            If Not inRow.IsNewRow Then
                For Each inCol As DataGridViewColumn In dgvRetailItems.Columns
                    Select Case inCol.Index
                        Case colRetailItemID.Index
                            If Instance.VendorServicesAgent().IsRetailItemInUse(CType(inRow.Cells(inCol.Index).Value, Integer)) Then
                                inRow.Cells(colDistributionItem.Index).ReadOnly = True
                            End If
                    End Select
                Next
            End If
        Next
    End Sub

    Private Sub cboFoodCategory_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFoodCategory.SelectedValueChanged
        'prevent running this code when form is loading
        If Not cboFoodCategory.Created Then
            Exit Sub
        End If

        Try
            ' The handler is detached so that resetting SelectedIndex in the catch block does not
            ' re-enter it; Finally attaches it again.
            RemoveHandler cboFoodCategory.SelectedValueChanged, AddressOf cboFoodCategory_SelectedValueChanged
            If mLastCategoryIndex = Integer.MinValue Then
                mLastCategoryIndex = cboFoodCategory.SelectedIndex
            ElseIf mLastCategoryIndex <> cboFoodCategory.SelectedIndex Then
                ' The current rows are checked before the filter changes and hides some of them; a
                ' failure throws, and the catch block restores the previous category.
                Verify()
            End If

            If cboFoodCategory.SelectedIndex > 0 Then
                ' The filter keeps the blank row (category '') plus the chosen category, so a
                ' value of 3 gives "BASEFOODCATEGORYID In ('', '3')".
                mDistributionItems.DefaultView.RowFilter = "BASEFOODCATEGORYID In ('', '" & cboFoodCategory.SelectedValue & "')"
            Else
                mDistributionItems.DefaultView.RowFilter = ""
            End If

            mDistributionItems.DefaultView.Sort = "PriceSurveySortValue,Description"

            ' Builds a quoted, comma-separated list of the visible distribution IDs, such as
            ' '0','12','15',. The trailing comma is then trimmed.
            ids.Length = 0
            For i As Integer = 0 To mDistributionItems.DefaultView.Count - 1
                ids.Append("'" & mDistributionItems.DefaultView(i)("DISTRIBUTIONITEMID") & "',")
            Next
            If ids.Length > 0 Then
                ids.Length = ids.Length - 1
            End If
            ' Shows only retail items whose distribution item is in the filtered list, or that
            ' have none. New rows default to 0, which matches the blank row, so they stay visible.
            mRetailItems.DefaultView.RowFilter = "DistributionItemID in (" + ids.ToString() + ") Or DistributionItemID Is Null"

            mLastCategoryIndex = cboFoodCategory.SelectedIndex

            disableInUseRows()
        Catch ex As FormVerificationException
            ' The handler is detached here, so restoring the old index does not filter again.
            ' Verify suspended painting and threw before resuming it, so painting is resumed here.
            cboFoodCategory.SelectedIndex = mLastCategoryIndex
            HandleException(ex, Me.Text)
            dgvRetailItems.ResumePaint()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            AddHandler cboFoodCategory.SelectedValueChanged, AddressOf cboFoodCategory_SelectedValueChanged
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Commits a cell still being edited so its CellValueChanged can set mHasChanges before
            ' the check.
            dgvRetailItems.EndEdit()
            Cursor = Cursors.WaitCursor
            ' With no changes the click does nothing and the form stays open.
            If mHasChanges Then
                ' Throws FormVerificationException on any invalid cell, which skips the save and
                ' lands in the catch block.
                Verify()
                ' GetChanges returns Nothing when no row is added, modified or deleted, and then
                ' no service call is made.
                Dim changes As DataTable = mRetailItems.GetChanges()
                If Not changes Is Nothing Then
                    ServiceInstance.VendorServices().SaveRetailItems(changes)
                End If
                mHasChanges = False
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            ' Only a saved change sets OK, which closes the form; the button has no DialogResult of its own, as
            ' Mono closes a modal form as soon as its button sets one.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
            ' Verify suspends painting and does not resume it when it throws, so painting is
            ' always resumed here.
            dgvRetailItems.ResumePaint()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Commits a pending edit so that FormClosing sees it through mHasChanges.
        dgvRetailItems.EndEdit()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs only when the current row has uncommitted changes. It pushes the grid edit into the
    ''' DataRowView and ends the row edit so the DataTable holds the new values.
    ''' </summary>
    Private Sub dgvRetailItems_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRetailItems.CellEndEdit
        Try
            If dgvRetailItems.IsCurrentRowDirty Then
                dgvRetailItems.EndEdit(DataGridViewDataErrorContexts.Commit)

                If Not dgvRetailItems.CurrentRow Is Nothing AndAlso Not dgvRetailItems.CurrentRow.DataBoundItem Is Nothing Then
                    CType(dgvRetailItems.CurrentRow.DataBoundItem, DataRowView).EndEdit()
                    Try
                        ' Any exception here, including the one raised when GetChanges returns
                        ' Nothing, is ignored.
                        mRetailItems.GetChanges().AcceptChanges()
                    Catch ex As Exception
                        'Do nothing.
                    End Try
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgvRetailItems_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRetailItems.CellValueChanged
        Try
            ' Header cells (index -1) are ignored. Each handled column sets mHasChanges.
            If TypeOf sender Is DataGridView AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                Dim dgv As DataGridView = CType(sender, DataGridView)
                Dim cell As DataGridViewCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)

                Select Case cell.OwningColumn.Name
                    Case colSize.Name
                        mHasChanges = True
                        Try
                            ' Writing the formatted text raises this event again, but the second
                            ' pass writes the same text. A value that will not convert is left as
                            ' typed for Verify to report.
                            cell.Value = CType(cell.Value, Double).ToString(SizeFormat)
                        Catch ex As Exception
                            'Do nothing
                        End Try
                    Case colDescription.Name
                        ' A description over 60 characters is cut to its first 60.
                        If cell.Value.ToString().Length > 60 Then
                            ' The write raises this event again, and that pass finds 60 characters
                            ' or fewer.
                            cell.Value = cell.Value.ToString().Substring(0, 60)
                        End If
                        mHasChanges = True
                    Case colDistributionItem.Name
                        mHasChanges = True
                    Case colActive.Name
                        mHasChanges = True
                End Select

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRetailItems.CellContentClick
        Try
            ' Clicks on the new-row placeholder or the header row are ignored.
            If e.ColumnIndex = colDelete.Index Then
                If e.RowIndex = sender.NewRowIndex Then
                    Exit Sub
                ElseIf e.RowIndex = -1 Then
                    Exit Sub
                End If

                Dim resource As New WIC.Common.ResourceManager
                If AskQuestion(String.Format(resource.GetString(10617D), "delete", "retail item"), Me.Text) = System.Windows.Forms.DialogResult.Yes Then
                    ' The view index equals the grid row index because the grid is bound to this
                    ' same view and cannot be sorted.
                    Dim RetailItemId As Integer = CInt(mRetailItems.DefaultView(e.RowIndex).Item("RetailItemId"))
                    ' The service is asked again at delete time, and an item in use is kept with
                    ' only a message.
                    If Instance.VendorServicesAgent().IsRetailItemInUse(RetailItemId) Then
                        MsgBox("The selected retail item is in use and cannot be deleted.", MsgBoxStyle.Information, Me.Text)
                    Else
                        ' Removing the bound grid row removes its DataRow from the table, and
                        ' mHasChanges makes Save send what GetChanges then holds.
                        dgvRetailItems.Rows.RemoveAt(e.RowIndex)
                        dgvRetailItems.EndEdit(DataGridViewDataErrorContexts.RowDeletion)
                        Try
                            mRetailItems.GetChanges().AcceptChanges()
                        Catch ex As Exception
                            'Do nothing.
                        End Try
                        mHasChanges = True
                    End If
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Marks each bad cell in existing rows with ErrorText, counts the problems by kind, and adds
    ''' one error Rule per kind. A kind found in one row gets the singular message; a kind found in
    ''' more gets the plural message, with "s" added to the column header. Any Rule moves the grid
    ''' to the first error cell and throws FormVerificationException. Painting is suspended here and
    ''' resumed only when all rows pass, so callers resume it on failure.
    ''' </summary>
    Private Function Verify() As Boolean
        Dim cslError As New Rules
        Dim badSizeRowCount As Integer = 0
        Dim blankSizeRowCount As Integer = 0
        Dim badDescriptionRowCount As Integer = 0
        Dim blankDistributionRowCount As Integer = 0
        Dim blankDistributionColumnHeader As String = Nothing
        Dim blankDescriptionColumnHeader As String = Nothing
        Dim blankSizeColumnHeader As String = Nothing
        Dim blankFoodInstrumentNo As Boolean = False
        Dim description As String
        Dim errorMessage As String

        Try
            ClearHalo()
            dgvRetailItems.ClearHalo()
            dgvRetailItems.SuspendPaint()

            For Each inRow As DataGridViewRow In dgvRetailItems.Rows
                If Not inRow.IsNewRow Then
                    For Each inCol As DataGridViewColumn In dgvRetailItems.Columns
                        Select Case inCol.Index

                            Case colSize.Index
                                ' Size is checked twice: an empty value counts as blank, and text
                                ' that IsNumeric rejects counts as bad. The 0 to 1000 range is
                                ' left to the key press check.
                                If CStr(inRow.Cells(inCol.Index).FormattedValue).Length = 0 Then
                                    description = ResourceManager.GetString(10604D, inCol.HeaderText)
                                    inRow.Cells(inCol.Index).ErrorText = description
                                    blankSizeRowCount = blankSizeRowCount + 1
                                    blankSizeColumnHeader = inCol.HeaderText
                                ElseIf CStr(inRow.Cells(inCol.Index).FormattedValue).Length > 0 AndAlso Not IsNumeric(inRow.Cells(inCol.Index).FormattedValue) Then
                                    errorMessage = ResourceManager.GetString(10081D, inCol.HeaderText)
                                    inRow.Cells(inCol.Index).ErrorText = errorMessage
                                    badSizeRowCount = badSizeRowCount + 1
                                    ' A bad Size also records the column header in
                                    ' blankSizeColumnHeader, which the badSizeRowCount messages
                                    ' below use.
                                    blankSizeColumnHeader = inCol.HeaderText
                                Else
                                    inRow.Cells(inCol.Index).ErrorText = Nothing
                                End If
                            Case colDescription.Index
                                ' Only an empty description is flagged, and such a cell gets the
                                ' required-value message.
                                If inRow.Cells(inCol.Index).FormattedValue.Length = 0 Then
                                    If CStr(inRow.Cells(inCol.Index).FormattedValue).Length = 0 Then
                                        description = ResourceManager.GetString(10604D, inCol.HeaderText)
                                        inRow.Cells(inCol.Index).ErrorText = description
                                        badDescriptionRowCount = badDescriptionRowCount + 1
                                        blankDescriptionColumnHeader = inCol.HeaderText
                                    Else
                                        inRow.Cells(inCol.Index).ErrorText = Nothing
                                    End If
                                End If
                            Case colDistributionItem.Index
                                ' The blank distribution row has an empty DESCRIPTION, so a row
                                ' that points to ID 0 formats as empty and is counted here.
                                If CStr(inRow.Cells(inCol.Index).FormattedValue).Length = 0 Then
                                    description = ResourceManager.GetString(10604D, inCol.HeaderText)
                                    inRow.Cells(inCol.Index).ErrorText = description
                                    blankDistributionRowCount = blankDistributionRowCount + 1
                                    blankDistributionColumnHeader = inCol.HeaderText
                                Else
                                    inRow.Cells(inCol.Index).ErrorText = Nothing
                                End If
                        End Select
                    Next
                End If
            Next

            If blankDistributionRowCount = 1 Then
                errorMessage = ResourceManager.GetString(10603D, blankDistributionColumnHeader)
                cslError.Add(New Rule(Rule.LevelTypeEnum.Error, errorMessage, "", ""))
            ElseIf blankDistributionRowCount > 1 Then
                ' Three rows without a distribution item, for example, give one plural message
                ' built from the header plus "s", not three messages.
                errorMessage = ResourceManager.GetString(10623D, blankDistributionColumnHeader & "s")
                cslError.Add(New Rule(Rule.LevelTypeEnum.Error, errorMessage, "", ""))
            End If

            If badDescriptionRowCount = 1 Then
                errorMessage = ResourceManager.GetString(10604D, blankDescriptionColumnHeader)
                cslError.Add(New Rule(Rule.LevelTypeEnum.Error, errorMessage, "", ""))
            ElseIf badDescriptionRowCount > 1 Then
                errorMessage = ResourceManager.GetString(10624D, blankDescriptionColumnHeader & "s")
                cslError.Add(New Rule(Rule.LevelTypeEnum.Error, errorMessage, "", ""))
            End If


            If blankSizeRowCount = 1 Then
                errorMessage = ResourceManager.GetString(10604D, blankSizeColumnHeader)
                cslError.Add(New Rule(Rule.LevelTypeEnum.Error, errorMessage, "", ""))
            ElseIf blankSizeRowCount > 1 Then
                errorMessage = ResourceManager.GetString(10624D, blankSizeColumnHeader & "s")
                cslError.Add(New Rule(Rule.LevelTypeEnum.Error, errorMessage, "", ""))
            End If

            If badSizeRowCount = 1 Then
                errorMessage = ResourceManager.GetString(10081D, blankSizeColumnHeader)
                cslError.Add(New Rule(Rule.LevelTypeEnum.Error, errorMessage, "", ""))
            ElseIf badSizeRowCount > 1 Then
                errorMessage = ResourceManager.GetString(10642D, blankSizeColumnHeader & "s")
                cslError.Add(New Rule(Rule.LevelTypeEnum.Error, errorMessage, "", ""))
            End If

            If Not cslError Is Nothing AndAlso cslError.Count > 0 Then
                ' Moves the grid to the first marked cell before the throw hands the Rules to the
                ' caller.
                dgvRetailItems.MoveToFirstErrorCell()
                Throw New FormVerificationException(cslError)
            End If
            dgvRetailItems.ResumePaint()

        Catch ex As Exception
            Throw ex
        Finally
            cslError = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Acts only when a column is proposed as Nothing; DBNull and real values pass through
    ''' unchanged.
    ''' </summary>
    Private Sub mRetailItems_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles mRetailItems.ColumnChanging
        If e.ProposedValue Is Nothing Then
            Select Case e.Column.ColumnName.ToUpper
                Case "RETAILITEMID"
                    ' Takes one below the smallest ID. If the minimum is -3 the row gets -4. A
                    ' non-negative minimum, or an empty table whose Compute result is not numeric,
                    ' gives -1.
                    Dim neg As Object = mRetailItems.Compute("min(RetailItemID)-1", "")
                    If IsNumeric(neg) AndAlso CInt(neg) < 0 Then
                        e.ProposedValue = CInt(neg)
                    Else
                        e.ProposedValue = -1
                    End If
                Case "DISTRIBUTIONITEMID"
                    ' 0 matches the blank distribution row, which keeps the row visible under
                    ' every category filter.
                    e.ProposedValue = 0
                Case "ACTIVE"
                    e.ProposedValue = "Y"
                Case Else
                    e.ProposedValue = DBNull.Value
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Walks the existing rows in order and sets "Y" on the first one whose Active cell is DBNull.
    ''' It then returns, so at most one row changes per added row.
    ''' </summary>
    Private Sub dgvRetailItems_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvRetailItems.UserAddedRow
        For Each inRow As DataGridViewRow In dgvRetailItems.Rows
            If Not inRow.IsNewRow Then
                For Each inCol As DataGridViewColumn In dgvRetailItems.Columns
                    Select Case inCol.Index
                        Case colActive.Index
                            If inRow.Cells(inCol.Index).Value Is DBNull.Value Then
                                inRow.Cells(colActive.Index).Value = "Y"
                                Exit Sub
                            End If
                    End Select
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid from showing its own error dialog; the error is shown
    ''' through HandleException, and any failure while showing it is ignored.
    ''' </summary>
    Private Sub dgvRetailItems_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvRetailItems.DataError
        Try
            e.Cancel = False
            HandleException(e.Exception, Me.Text)
        Catch ex As Exception
            'Do nothing.
        End Try

    End Sub

    Private Sub dgvRetailItems_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvRetailItems.EditingControlShowing
        Try
            If dgvRetailItems.CurrentCell IsNot Nothing Then
                ' The grid reuses its editing controls across cells, so the handler is removed
                ' first. Without that, handlers would stack up, or CheckSize would stay on a
                ' control that has moved to another column.
                RemoveHandler e.Control.KeyPress, AddressOf CheckSize

                Select Case dgvRetailItems.CurrentCell.OwningColumn.Name
                    Case colSize.Name
                        AddHandler e.Control.KeyPress, AddressOf CheckSize
                End Select
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Handles each key press in the Size editor by passing it to
    ''' InputValidator.ValidateDouble_KeyPress with MinSizeValue and MaxSizeValue as the bounds.
    ''' </summary>
    Private Sub CheckSize(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        InputValidator.ValidateDouble_KeyPress(sender, e, MinSizeValue, MaxSizeValue)
    End Sub

#End Region

End Class
