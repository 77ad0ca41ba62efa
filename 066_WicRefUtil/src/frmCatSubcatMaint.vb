' Maintains EBT categories and their subcategories in a Windows form: a combo box picks a category
' and a grid edits that category's subcategory rows, all drawn from one food-instrument dataset
' fetched from the service. Edits are not sent row by row; each row carries a Flag ("I" added, "U"
' changed, "D" deleted) and the whole dataset is posted as XML when the user saves. The response
' dataset then replaces the local one for both the category and subcategory collections. A shared
' mChangesToSave flag is raised by grid edits, adds and deletes, and is checked before changing
' category, adding a category or closing. Verify reports errors by throwing, so callers read
' mChangesToSave afterwards to tell whether a save went through.
Imports WIC.LocalCache
Imports WIC.FoodInstruments
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.IO
Imports WIC.Common
Imports WIC.ServiceAgents


Public Class frmCatSubcatMaint
    'Declarations
    Private mCats As EbtCategories
    Private mSubcats As EbtSubCategories
    ''' <summary>
    ''' True while the dataset holds flagged edits not yet posted; SaveChanges clears it only after
    ''' a successful round trip, so it stays True when verification throws.
    ''' </summary>
    Private mChangesToSave As Boolean
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Allowed units of measure, replaced by GetJPMUOM; the grid's UOM combo column binds to
    ''' whatever object this field holds when the columns are built.
    ''' </summary>
    Private mJPMUOMListItems As New DictionaryListItems
    ''' <summary>
    ''' Last accepted combo index, used to ignore repeat SelectedIndexChanged events and to restore
    ''' the selection after a failure.
    ''' </summary>
    Private mLastIndex As Integer = 0
    ''' <summary>
    ''' Category value captured at the start of a selection change, before SaveIfNeeded can clear
    ''' and refill the combo and alter SelectedValue.
    ''' </summary>
    Private mNewIndex As String = ""
    Private Const JPMUOMCategoryID As String = "EBTJPMCatSubcatUOM"

#Region " Private Methods "

    ''' <summary>
    ''' Order matters: the UOM list must exist before the UOM column binds to it and before
    ''' FillCategories checks codes against it, and the subcategory view needs mSubcats and a
    ''' selected category from FillCategories.
    ''' </summary>
    Private Sub Initialize()
        GetJPMUOM()
        AddDatagridColumns()
        FillCategories()
        SetSubcatDatasource()
    End Sub

    Private Sub FillCategories()
        cboCategory.Items.Clear()
        ' Reloads the whole dataset from the service each call, so calling this also discards any
        ' unsaved local edits.
        Dim ebtDS As dsFoodInstruments = Instance.FoodInstrumentServiceAgent.GetEbtCatSubcatDataset(False)

        'we saved the UOM as a Code Value in the DB. to display the description we need to 
        'lookup the UOM in the JPMUOM list embedded in the DataGridView and
        'if the UOM does not exist the we blank the Value so that no code is displayed in
        'datagridview and the datagridview checks the dictionary list and does not find the 
        'code and displays the select text message. This can happen if the code is end dated.
        For Each dr As dsFoodInstruments.EbtCatSubcatsRow In ebtDS.EbtCatSubcats.Rows
            Dim searchFilters As New Filters()
            Dim f1 As Filter = New Filter("ExternalID", OperatorType.Equal, dr.UoM)
            searchFilters.Add(f1, ComparerType.[And])
            ' A UoM with no matching ExternalID in the list, for example an end-dated code, yields
            ' an empty result and is blanked so the combo cell shows the unselected entry.
            Dim arrResults As ArrayList = mJPMUOMListItems.Search(searchFilters)
            If (arrResults.Count = 0) Then
                dr.UoM = ""
            End If
        Next

        mCats = New EbtCategories(ebtDS)
        mSubcats = New EbtSubCategories(ebtDS)
        mCats.Fill(cboCategory)
    End Sub

    ''' <summary>
    ''' Ten bound columns are added here, in this order; AddButtonColumn relies on that count.
    ''' </summary>
    Private Sub AddDatagridColumns()
        dgvSubcategories.AutoGenerateColumns = False

        Dim colMapped As New DataGridViewTextBoxColumn
        With colMapped
            .HeaderText = "Mapped"
            .Name = "Mapped"
            .DataPropertyName = "Mapped"
            .Visible = False
            .ReadOnly = True
        End With
        dgvSubcategories.Columns.Add(colMapped)

        Dim colActive As New DataGridViewCheckBoxColumn
        With colActive
            .HeaderText = "Active"
            .Name = "Active"
            .DataPropertyName = "Active"
            .Visible = True
            .ReadOnly = False
            ' The dataset stores Active as "Y"/"N" text, so the checkbox maps those strings
            ' instead of Booleans.
            .TrueValue = "Y"
            .FalseValue = "N"
            .Width = 50
        End With
        dgvSubcategories.Columns.Add(colActive)

        Dim colSubcat As New DataGridViewTextBoxColumn
        With colSubcat
            .HeaderText = "Subcategory"
            .Name = "Subcat"
            .DataPropertyName = "Subcat"
            .Visible = True
            .ReadOnly = True
            .Width = 75
            ' Three characters matches the rule in Verify and CellValidating that a subcategory is
            ' a three-digit number such as "007".
            .MaxInputLength = 3
        End With
        dgvSubcategories.Columns.Add(colSubcat)

        Dim colSubcatDesc As New DataGridViewTextBoxColumn
        With colSubcatDesc
            .HeaderText = "Description"
            .Name = "SubcatDescription"
            .DataPropertyName = "SubcatDescription"
            .Visible = True
            .ReadOnly = False
            .Width = 250
            .MaxInputLength = 50
        End With
        dgvSubcategories.Columns.Add(colSubcatDesc)

        Dim colShortDesc As New DataGridViewTextBoxColumn
        With colShortDesc
            .HeaderText = "Short Description"
            .Name = "ShortDesc"
            .DataPropertyName = "ShortDesc"
            .Visible = True
            .ReadOnly = False
            .Width = 150
            .MaxInputLength = 24
        End With
        dgvSubcategories.Columns.Add(colShortDesc)

        Dim colUOM As New DataGridViewComboBoxColumn
        With colUOM
            .HeaderText = "UOM"
            .Name = "UOM"
            .DataPropertyName = "UOM"
            .Visible = True
            .ReadOnly = False
            ' Cells hold the ExternalID code while showing Description; a code absent from the
            ' list would not display, which is why FillCategories blanks unknown codes.
            .DataSource = mJPMUOMListItems
            .DisplayMember = "Description"
            .ValueMember = "ExternalID"
            .Width = 100
        End With
        dgvSubcategories.Columns.Add(colUOM)

        Dim colFlag As New DataGridViewTextBoxColumn
        With colFlag
            .HeaderText = "Flag"
            .Name = "Flag"
            .DataPropertyName = "Flag"
            ' Hidden but editable so handlers can write the "I"/"D" markers into the bound row
            ' through the cell.
            .Visible = False
            .ReadOnly = False
            .Width = 100
        End With
        dgvSubcategories.Columns.Add(colFlag)

        Dim colIssuedTo As New DataGridViewTextBoxColumn
        With colIssuedTo
            .HeaderText = "IssuedTo"
            .Name = "IssuedTo"
            .DataPropertyName = "IssuedTo"
            .Visible = False
            .ReadOnly = True
        End With
        dgvSubcategories.Columns.Add(colIssuedTo)

        Dim colCat As New DataGridViewTextBoxColumn
        With colCat
            .HeaderText = "Cat"
            .Name = "Cat"
            .DataPropertyName = "Cat"
            .Visible = False
            .ReadOnly = True
        End With
        dgvSubcategories.Columns.Add(colCat)

        Dim colCatDesc As New DataGridViewTextBoxColumn
        With colCatDesc
            .HeaderText = "CatDescription"
            .Name = "CatDescription"
            .DataPropertyName = "CatDescription"
            .Visible = False
            .ReadOnly = True
        End With
        dgvSubcategories.Columns.Add(colCatDesc)

    End Sub

    ''' <summary>
    ''' With the ten bound columns plus an existing Delete column the count is 11, so the old button
    ''' column is dropped and re-added, keeping exactly one Delete column at the end after every
    ''' rebind.
    ''' </summary>
    Private Sub AddButtonColumn()
        If dgvSubcategories.Columns.Count = 11 Then
            dgvSubcategories.Columns.Remove(dgvSubcategories.Columns("Delete"))
        End If

        Dim btn As New DataGridViewButtonColumn
        With btn
            .HeaderText = ""
            .Name = "Delete"
            .Text = "Delete"
            .DefaultCellStyle.BackColor = Color.Silver
            .UseColumnTextForButtonValue = True
        End With
        dgvSubcategories.Columns.Add(btn)
    End Sub

    Private Sub GetJPMUOM()
        mJPMUOMListItems = Dictionary.GetList(CInt(Dictionary.DictionaryCategoryEnum.EBTJPMCatSubcatUOM), False, False)
        If mJPMUOMListItems.Count > 0 Then
            'We add a blank entry so that the UOM can be shown as not selected.
            Dim listItem As New DictionaryListItem(CInt(Dictionary.DictionaryCategoryEnum.EBTJPMCatSubcatUOM), "", "", 0)
            mJPMUOMListItems.Add(listItem)
            mJPMUOMListItems.Sort("SortValue", SortDirection.Ascending)
        End If
    End Sub

    ''' <summary>
    ''' Sends the entire dataset, not only changed rows; the server sees the Flag on each row. Does
    ''' nothing when mChangesToSave is False.
    ''' </summary>
    Private Sub SaveChanges()

        Dim strXMLIn As String = String.Empty

        Dim ds As Object = mSubcats.DataSet

        If mChangesToSave Then
            ' The return value is not used; on any broken rule Verify throws, which stops the save
            ' before anything is posted.
            Verify()

            Dim swriter As New WIC.Common.DataSetTranslator
            swriter.WriteXMLResponse(ds, strXMLIn, "", "")

            Dim responseXML As String = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.SaveEBTCatsSubcats(strXMLIn)
            ' Raises if the response carries a service exception, so the local dataset is only
            ' replaced after a good reply.
            swriter.CheckForException(responseXML)

            Dim stringReader As New StringReader(responseXML)

            Dim fi As New dsFoodInstruments()
            fi.ReadXml(stringReader)

            MsgBox("Changes saved.", 0, Me.Text)
            mSubcats.DataSet = fi
            mCats.DataSet = fi
            SetSubcatDatasource()
            mChangesToSave = False
            dgvSubcategories.CommitEdit(DataGridViewDataErrorContexts.Commit)

            ' Clearing DataSource loses the selection, so the current category is kept and
            ' restored after the refill.
            Dim ct As String = CStr(cboCategory.SelectedValue)
            cboCategory.DataSource = Nothing
            mCats.Fill(cboCategory)
            cboCategory.SelectedValue = ct

        End If
    End Sub

    ''' <summary>
    ''' An explicit category wins over the combo's value, letting callers bind to a category
    ''' captured before the combo was reset.
    ''' </summary>
    Private Sub SetSubcatDatasource(Optional ByVal category As String = "")
        Dim cat As String
        If category.Trim.Length <> 0 Then
            cat = category
        Else
            cat = CStr(cboCategory.SelectedValue)
        End If
        If Not mSubcats Is Nothing Then
            dgvSubcategories.DataBindings.Clear()
            ' The filter string is built from the category value by concatenation; the sort by Cat
            ' then Subcat keeps the highest subcategory last, which UserAddedRow relies on.
            mSubcats.DataSet.EbtCatSubcats.DefaultView.RowFilter() = "Cat='" & cat & "'"
            mSubcats.DataSet.EbtCatSubcats.DefaultView.Sort() = "Cat,Subcat"
            dgvSubcategories.DataSource = mSubcats.DataSet.EbtCatSubcats.DefaultView
            dgvSubcategories.DataBindings.DefaultDataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged
            If category.Trim.Length <> 0 Then
                cboCategory.SelectedValue = category
            End If
            AddButtonColumn()
        End If
    End Sub

    ''' <summary>
    ''' Checks every visible grid row's edited values; stops at the first row with any broken rule,
    ''' selects that row and throws FormVerificationException from the Finally block. Returns True
    ''' only when at least one row was examined and none failed; an empty grid returns False without
    ''' throwing.
    ''' </summary>
    Public Function Verify() As Boolean
        mResourceManager = New WIC.Common.ResourceManager()
        mBrokenRules.Clear()
        ClearHalo()

        Dim isValid As Boolean = False

        Try
            For Each dgRow As DataGridViewRow In dgvSubcategories.Rows
                ' Rows with no Subcat value, such as the blank new-record row, are skipped, as are
                ' rows flagged "D" for deletion.
                If (dgRow.Cells("Subcat").Value Is Nothing) Then
                    'Do Nothing
                ElseIf (dgRow.Cells("Flag").Value <> "D") Then
                    If (dgRow.Cells("Subcat").EditedFormattedValue.ToString().Trim.Length = 0) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Subcategory is required.", "", "CatSubcatGrid")
                    ElseIf (dgRow.Cells("Subcat").EditedFormattedValue.ToString().Trim.Length <> 3 Or Not IsNumeric(dgRow.Cells("Subcat").EditedFormattedValue.ToString())) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Subcategory must be 3 characters and numeric.", "", "CatSubcatGrid")
                    End If

                    If (dgRow.Cells("SubcatDescription").EditedFormattedValue.ToString().Trim.Length = 0) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, "SubcatDescription is required.", "", "CatSubcatGrid")
                    End If

                    If (dgRow.Cells("ShortDesc").EditedFormattedValue.ToString().Trim.Length = 0) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Short description is required.", "", "CatSubcatGrid")
                    End If

                    If (dgRow.Cells("UOM").EditedFormattedValue.ToString().Trim.Length = 0) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Please select a UOM.", "", "CatSubcatGrid")
                    End If

                End If

                If mBrokenRules.Count > 0 Then

                    dgvSubcategories.CurrentCell.Selected = False
                    dgvSubcategories.CurrentRow.Selected = False
                    dgRow.Selected = True
                    isValid = False
                    Exit For
                End If
                isValid = True

            Next
            Return isValid

        Catch ex As Exception
            ' Any unexpected error becomes a broken rule so it surfaces through the same exception
            ' as validation failures.
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If mBrokenRules.Count > 0 Then
                ' Keeps the form open if it was shown as a dialog and a button would otherwise
                ' close it.
                DialogResult = System.Windows.Forms.DialogResult.None
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Marks a subcategory for deletion rather than removing it: the dataset row keeps Flag "D" and
    ''' the grid row is hidden, so the next save sends the delete.
    ''' </summary>
    Private Sub DeleteCurrentRow()
        Try
            Dim eRow As dsFoodInstruments.EbtCatSubcatsRow = Nothing
            Dim subCat As String

            'end the edit on the current row
            If Me.dgvSubcategories.CurrentRow IsNot Nothing AndAlso Me.dgvSubcategories.IsCurrentRowDirty Then

                ' A pending edit is committed first so the cell values read below match the bound
                ' row.
                Me.dgvSubcategories.EndEdit()
                Me.dgvSubcategories.BindingContext(dgvSubcategories.DataSource).EndCurrentEdit()
            End If


            ' Rows referenced by UPCs or food distribution items, or with issued benefits, are
            ' refused before any confirmation.
            If Not IsDBNull(Me.dgvSubcategories.CurrentRow.Cells("Mapped").Value) Then
                If Me.dgvSubcategories.CurrentRow.Cells("Mapped").Value = "Y" Then
                    MsgBox("Category/Subcategory is mapped to a UPC or Food Distribution Item and can't be deleted.", 0, Me.Text)
                    Exit Sub
                End If
            End If

            If Not IsDBNull(Me.dgvSubcategories.CurrentRow.Cells("IssuedTo").Value) Then
                If Me.dgvSubcategories.CurrentRow.Cells("IssuedTo").Value = "Y" Then
                    MsgBox("Benefits have been issued to this Category/Subcategory and it can't be deleted.", 0, Me.Text)
                    Exit Sub
                End If
            End If


            If Not IsDBNull(Me.dgvSubcategories.CurrentRow.Cells("Subcat").Value) Then
                subCat = CStr(Me.dgvSubcategories.CurrentRow.Cells("Subcat").Value)
                ' Looks up the row by the combo's category plus the grid's subcategory, so an
                ' unsaved row whose key is not yet in the dataset is not found and nothing is
                ' flagged.
                eRow = mSubcats.DataSet.EbtCatSubcats.FindByCatSubcat(cboCategory.SelectedValue.ToString, subCat)
            End If
            If Not eRow Is Nothing AndAlso dgvSubcategories.CurrentRow IsNot Nothing AndAlso Not IsDBNull(Me.dgvSubcategories.CurrentRow.Cells("Subcat").Value) Then
                If MsgBox("Are you sure you want to delete the selected subcategory row?", MsgBoxStyle.YesNo, "Delete Row") = MsgBoxResult.Yes Then
                    eRow.Flag = "D"
                    ' Writing the cell as well as the data row keeps the grid's Flag value in step
                    ' for the hide loop below and for Verify, which reads cells.
                    Me.dgvSubcategories.CurrentRow.Cells("Flag").Value = "D"


                    ' Mono refuses to hide the row at the currency manager's position whatever the current cell: the
                    ' position moves to the first row kept.
                    For Each kept As DataGridViewRow In dgvSubcategories.Rows
                        If Not kept.IsNewRow AndAlso kept.Cells("Flag").Value.ToString <> "D" Then
                            dgvSubcategories.BindingContext(dgvSubcategories.DataSource).Position = kept.Index
                            Exit For
                        End If
                    Next
                    'hide deleted rows
                    For Each row As DataGridViewRow In dgvSubcategories.Rows
                        If row.Cells("Subcat").Value Is Nothing Then
                            'Do Nothing
                        Else
                            If row.Cells("Flag").Value.ToString() = "D" Then
                                ' DataGridView refuses to hide the row holding the current cell,
                                ' so the current cell is cleared before each hide.
                                dgvSubcategories.CurrentCell = Nothing
                                row.Visible = False
                            End If
                        End If
                    Next

                    mChangesToSave = True

                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Callers check mChangesToSave afterwards: it is still True when the user agreed but the save
    ''' threw, which lets them abort their action.
    ''' </summary>
    Private Sub SaveIfNeeded()
        Try
            If mChangesToSave Then
                If (MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes) Then
                    Me.Cursor = Cursors.WaitCursor
                    'End the edit on the current row so the dataset row state flag is updated.
                    If Me.dgvSubcategories.CurrentCell IsNot Nothing AndAlso Me.dgvSubcategories.IsCurrentRowDirty Then

                        Me.dgvSubcategories.EndEdit()
                        Me.dgvSubcategories.BindingContext(dgvSubcategories.DataSource).EndCurrentEdit()

                    End If
                    SaveChanges()
                Else
                    ' Declining discards edits by reloading the dataset from the service rather
                    ' than rolling back rows.
                    mChangesToSave = False
                    cboCategory.DataSource = Nothing
                    FillCategories()

                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


#End Region

#Region " Event Handlers "
    Private Sub btnAddCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCategory.Click
        Try
            SaveIfNeeded()
            ' A failed save leaves changes pending, so the add-category dialog is not opened over
            ' unsaved edits.
            If mChangesToSave Then Exit Sub

            Dim frmAddCat As New frmAddCategory

            'Setting these properties is required for them to be available to the frmAddCategory
            frmAddCat.JPMUOMListItems = mJPMUOMListItems
            frmAddCat.ExistingCategories = mCats

            If (frmAddCat.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                ' After a new category is added the dataset is reloaded so the new category and
                ' its rows appear, then the new category is selected.
                cboCategory.DataSource = Nothing
                FillCategories()
                SetSubcatDatasource()
                cboCategory.SelectedValue = frmAddCat.CategoryAdded
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub frmCatSubcatMaint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        ' The help file path is resolved relative to the application's base directory.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"

        Try
            Me.Icon = mResourceManager.GetIcon(4127)
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        Try

            ' Index -1 occurs while the combo has no items or data source; the same index as last
            ' time is ignored so refills that restore the selection do not rerun the save logic.
            If (cboCategory.SelectedIndex <> -1 AndAlso cboCategory.SelectedIndex <> mLastIndex) Then
                If (mChangesToSave) Then
                    ' Checks pending edits first; if they fail, the catch below puts the selection
                    ' back before mLastIndex would be updated.
                    Verify()
                End If
                mLastIndex = cboCategory.SelectedIndex
                If mNewIndex = "" Then
                    mNewIndex = cboCategory.SelectedValue
                End If

                ' Skipped while the combo has no data source, for example during a
                ' clear-and-refill.
                If Not (cboCategory.DataSource Is Nothing) Then
                    SaveIfNeeded()
                    ' Binds to the captured category, because SaveIfNeeded may have reset the
                    ' combo's selection in the meantime.
                    SetSubcatDatasource(mNewIndex)
                    mNewIndex = ""
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
            ' Reverts to the previous category so the grid and combo stay on the same category
            ' after an error.
            cboCategory.SelectedIndex = mLastIndex
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    Private Sub dgvSubcategories_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSubcategories.CellClick
        Try

            ' Only the Delete button column triggers a delete; the delete acts on the current row.
            If e.ColumnIndex = dgvSubcategories.Columns("Delete").Index Then
                DeleteCurrentRow()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmCatSubcatMaint_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            SaveIfNeeded()
            If mChangesToSave Then
                ' Unsaved changes left by a failed save keep the form open.
                e.Cancel = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvSubcategories_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSubcategories.CellEndEdit
        Try
            ' Don't start a change row if they clicked the delete column unless they actually
            'made some other type of change
            If Not Me.dgvSubcategories.CurrentRow.Cells("Subcat").Value Is Nothing AndAlso Me.dgvSubcategories.CurrentRow.Cells("Subcat").Value.ToString().Trim().Length > 0 Then

                If e.ColumnIndex <> Me.dgvSubcategories.Columns("Delete").Index Then
                    'If you are here the row has changes. The dataaset row state flag will
                    'be changed to changed if the last cell change actually changed the value.
                    If CType(Me.dgvSubcategories.CurrentRow.DataBoundItem, DataRowView).Row.RowState <> DataRowState.Unchanged Then

                        Dim strSubCat As String = CStr(Me.dgvSubcategories.CurrentRow.Cells("Subcat").Value)
                        Dim row As dsFoodInstruments.EbtCatSubcatsRow = mSubcats.DataSet.EbtCatSubcats.FindByCatSubcat(cboCategory.SelectedValue, strSubCat)
                        ' Only a row with a blank flag becomes "U"; a new row keeps "I" and a
                        ' deleted row keeps "D", so the server still sees an insert or delete.
                        If Not row Is Nothing AndAlso row.Flag = " " Then
                            row.Flag = "U"
                        End If
                        mChangesToSave = True
                    End If
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvSubcategories_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSubcategories.CellEnter
        Try
            ' The Subcat key column is editable only on rows not yet saved (flag null or "I");
            ' ReadOnly is a column setting, so it is switched each time a Subcat cell is entered.
            If e.ColumnIndex = Me.dgvSubcategories.Columns("Subcat").Index Then
                If IsDBNull(Me.dgvSubcategories.CurrentRow.Cells("Flag").Value) OrElse Me.dgvSubcategories.CurrentRow.Cells("Flag").Value = "I" Then
                    If Me.dgvSubcategories.IsCurrentCellInEditMode Then Me.dgvSubcategories.EndEdit()
                    dgvSubcategories.Columns(e.ColumnIndex).ReadOnly = False
                Else
                    dgvSubcategories.Columns(e.ColumnIndex).ReadOnly = True
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvSubcategories_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvSubcategories.CellValidating
        Try
            Dim rowindex As Integer = e.RowIndex
            If rowindex > -1 Then
                ' A completely blank row, such as the empty new-record row being left, is not
                ' validated.
                If dgvSubcategories.Rows(rowindex).Cells("Subcat").EditedFormattedValue.ToString().Trim.Length = 0 _
                  AndAlso dgvSubcategories.Rows(rowindex).Cells("SubcatDescription").EditedFormattedValue.ToString().Trim.Length = 0 _
                  AndAlso dgvSubcategories.Rows(rowindex).Cells("UOM").EditedFormattedValue.ToString().Trim.Length = 0 _
                  AndAlso dgvSubcategories.Rows(rowindex).Cells("Active").EditedFormattedValue = False _
                  AndAlso dgvSubcategories.Rows(rowindex).Cells("ShortDesc").EditedFormattedValue.ToString().Trim.Length = 0 Then
                    Exit Sub
                End If

                If (e.ColumnIndex = dgvSubcategories.Columns("Subcat").Index) Then
                    If dgvSubcategories.Rows(rowindex).Cells("Subcat").EditedFormattedValue.ToString().Trim.Length = 0 Then
                        ' Cancel keeps focus in the cell, and RefreshEdit puts the stored value
                        ' back into the editor after the message.
                        e.Cancel = True
                        MsgBox("Subcategory is required.", 0, Me.Text)
                        dgvSubcategories.RefreshEdit()
                    ElseIf dgvSubcategories.Rows(rowindex).Cells("Subcat").EditedFormattedValue.ToString().Trim.Length < 3 Or Not IsNumeric(dgvSubcategories.Rows(rowindex).Cells("Subcat").EditedFormattedValue.ToString()) Then
                        e.Cancel = True
                        MsgBox("Subcategory must be 3 characters and numeric.", 0, Me.Text)
                        dgvSubcategories.RefreshEdit()
                    End If
                End If

                If (e.ColumnIndex = dgvSubcategories.Columns("SubcatDescription").Index) Then
                    If dgvSubcategories.Rows(rowindex).Cells("SubcatDescription").EditedFormattedValue.ToString().Trim.Length = 0 Then
                        e.Cancel = True
                        MsgBox("SubcatDescription is required.", 0, Me.Text)
                        dgvSubcategories.RefreshEdit()
                    End If
                End If

                If (e.ColumnIndex = dgvSubcategories.Columns("ShortDesc").Index) Then
                    If dgvSubcategories.Rows(rowindex).Cells("ShortDesc").EditedFormattedValue.ToString().Trim.Length = 0 Then
                        e.Cancel = True
                        MsgBox("Short description is required.", 0, Me.Text)
                        dgvSubcategories.RefreshEdit()
                    End If
                End If

                If (e.ColumnIndex = dgvSubcategories.Columns("UOM").Index) Then
                    If dgvSubcategories.Rows(rowindex).Cells("UOM").EditedFormattedValue.ToString().Trim.Length = 0 Then
                        e.Cancel = True
                        MsgBox("Please select a UOM.", 0, Me.Text)
                        dgvSubcategories.RefreshEdit()
                    End If
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Only the unique-constraint error on the Cat/Subcat key is reported; any other data error
    ''' produces no message, since handling this event suppresses the grid's default error dialog.
    ''' </summary>
    Private Sub dgvSubcategories_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSubcategories.DataError
        'This exception handling has been put in place to display the correct message if the dataset
        'returns a duplicate key validation because the product requirement is to display the message
        'as Subcategory already exists.
        If e.Exception.Message.IndexOf("is constrained to be unique") > 0 Then
            HandleException(New Exception("Subcategory already exists."), Me.Text)
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Fills defaults for a row the user has just started, or removes it if its key already exists
    ''' in this category.
    ''' </summary>
    Private Sub dgvSubcategories_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvSubcategories.UserAddedRow

        Try

            Dim rows() As DataRow

            ' Duplicate check against the whole table, including rows hidden as deleted.
            rows = mSubcats.DataSet.EbtCatSubcats.Select("Cat = '" & cboCategory.SelectedValue & "' and Subcat = '" & Me.dgvSubcategories.CurrentRow.Cells("Subcat").EditedFormattedValue.ToString & "'")
            If rows.Length = 0 Then

                Me.dgvSubcategories.CurrentRow.Cells("Cat").Value = cboCategory.SelectedValue
                Me.dgvSubcategories.CurrentRow.Cells("Flag").Value = "I"
                ' Copies the category description from the first existing row of this category;
                ' with no rows for the category the indexing raises and the catch reports it.
                Me.dgvSubcategories.CurrentRow.Cells("CatDescription").Value = mSubcats.DataSet.EbtCatSubcats.Select("Cat = '" & cboCategory.SelectedValue & "'")(0)("CatDescription")

                If Me.dgvSubcategories.CurrentRow.Cells("Subcat").EditedFormattedValue.ToString().Trim.Length = 0 Then
                    Dim subCat As String
                    ' The new row is the last entry in the view, so Count - 2 is the entry before
                    ' it, the highest existing subcategory under the Cat,Subcat sort. For example
                    ' "007" becomes 7, then 8, then "008".
                    subCat = mSubcats.DataSet.EbtCatSubcats.DefaultView.Item(mSubcats.DataSet.EbtCatSubcats.DefaultView.Count - 2)("Subcat")
                    subCat = Convert.ToInt32(subCat) + 1
                    subCat = subCat.PadLeft(3, "0")
                    Me.dgvSubcategories.CurrentRow.Cells("Subcat").Value = subCat
                End If

                If Me.dgvSubcategories.CurrentRow.Cells("Active").EditedFormattedValue = False Then
                    Me.dgvSubcategories.CurrentRow.Cells("Active").Value = "N"
                End If

                'Populate the UOM with the previous UOM if not filled
                If (IsDBNull(dgvSubcategories.CurrentRow.Cells("UOM").Value)) Then
                    'First check if the Category is Total
                    Dim totSubRows() As DataRow
                    ' A "000" subcategory is treated as the category total, and its UOM becomes
                    ' the default for new rows.
                    totSubRows = mSubcats.DataSet.EbtCatSubcats.Select("Cat = '" & cboCategory.SelectedValue & "' and Subcat = " & "'000'")


                    If (totSubRows.Length > 0) Then
                        Dim totCatRow As dsFoodInstruments.EbtCatSubcatsRow = totSubRows(0)

                        If (Not totCatRow Is Nothing) Then
                            dgvSubcategories.CurrentRow.Cells("UOM").Value = totCatRow.UoM
                        End If


                    Else
                        ' e.Row here is the grid's fresh blank new-record row, so Index - 1 is the
                        ' row just added and Index - 2 the row above it, whose UOM is copied.
                        Dim prevCellRow As Integer = e.Row.Index - 2
                        If (prevCellRow >= 0) Then
                            Dim previousCode As String = Me.dgvSubcategories.Rows(prevCellRow).Cells("UOM").Value
                            Me.dgvSubcategories.CurrentRow.Cells("UOM").Value = previousCode
                        End If
                    End If
                End If

                mChangesToSave = True

            Else
                MsgBox("Subcategory already exists.", 0, Me.Text)
                ' The duplicate is removed from the grid at once, so it never reaches the dataset
                ' as an insert.
                dgvSubcategories.Rows.Remove(dgvSubcategories.CurrentRow)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Verification failures arrive here as FormVerificationException and are shown through
            ' HandleException, leaving changes pending.
            SaveChanges()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
