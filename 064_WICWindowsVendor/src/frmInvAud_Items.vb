' Shows a grid where the user picks which food items, or which mapped UPCs, are counted in an
' inventory audit, and saves only the rows whose flag they changed. On load, the active items and
' the mapped UPCs are fetched, and each row's flag is copied into a dictionary keyed by item id or
' UPC code. The radio buttons choose which list is bound to the grid. Saving and closing both
' compare the live flags with those dictionaries to find what changed. Items must load before
' UPCs, because the UPC filter uses the item dictionary.
Imports WIC.Windows.Common.DataGridViewHelper.modDataGridViewHelper
Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.FoodInstruments.Mapping
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant
Imports WIC.ServiceAgents

Public Class frmInvAud_Items

#Region "Structures and classes used for display"
    ''' <summary>
    ''' Each value is both a grid column name and a bound property name. Selected names the audit
    ''' flag property that both the item and UPC lists expose, so one column rule serves either
    ''' view.
    ''' </summary>
    Private Class dgvCol
        Public Shared Description As String = "Description"
        Public Shared Selected As String = "IsIncludeInInventoryAudit"
    End Class

    ''' <summary>
    ''' A food distribution item with an extra Selected flag that is stored apart from the inherited
    ''' field values.
    ''' </summary>
    Public Class clsDisplay
        Inherits FoodDistributionItem

        Private mSelected As Boolean
        Public Property Selected() As Boolean
            Get
                Return mSelected
            End Get
            Set(ByVal value As Boolean)
                mSelected = value
            End Set
        End Property

        ''' <summary>
        ''' Copies each field value from FDI by property name, using FDI's own FieldValues list as
        ''' the set of names; Selected is left untouched.
        ''' </summary>
        Public Sub load(ByVal FDI As FoodDistributionItem)
            Dim i As Integer
            For i = 0 To FDI.FieldValues.Count - 1
                SetValue(FDI.FieldValues.Item(i).PropertyName, FDI.GetValue(FDI.FieldValues.Item(i).PropertyName))
            Next
        End Sub


    End Class

#End Region

#Region "Member Variables"
    'active food distribution items are used to populate the grid 
    Private mFoodDistributionItems As New FooddistributionItems

    ''' <summary>
    ''' Snapshot of each item's audit flag at load time, keyed by DistributionItemId. It is the
    ''' baseline for change detection, and it decides which UPCs survive loading.
    ''' </summary>
    Private mdicFDIOriginalvalues As New Dictionary(Of Integer, Boolean)

    Private mUPCs As New UPCs
    ''' <summary>
    ''' The same snapshot for UPCs, keyed by UpcCd.
    ''' </summary>
    Private mdicUPCOriginalvalues As New Dictionary(Of String, Boolean)


    Dim mResourceManager As New ResourceManager
    Dim mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' Set when a save starts, so closing that the save itself triggers skips the unsaved-changes
    ''' prompt.
    ''' </summary>
    Dim mSaveClicked As Boolean = False
    Dim mChangesOccurred As Boolean = False
    Friend HelpProvider1 As New System.Windows.Forms.HelpProvider

#End Region

#Region "Vendor Enhancement Properties"
    ''' <summary>
    ''' Setting this sets both radio buttons; their CheckedChanged handler then rebinds and
    ''' reformats the grid.
    ''' </summary>
    Public Property UseUPC() As Boolean
        Get
            Return rbUPC.Checked
        End Get
        Set(ByVal value As Boolean)
            rbUPC.Checked = value
            rbFoodItem.Checked = Not value
        End Set
    End Property

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal value As FormModeTypeEnum)
            mFormMode = value
        End Set
    End Property

    ''' <summary>
    ''' With ModeSwitchOK False the user cannot switch between the item and UPC views, but code can
    ''' still set UseUPC.
    ''' </summary>
    Public Sub New(ByVal ModeSwitchOK As Boolean)
        InitializeComponent()
        rbUPC.Enabled = ModeSwitchOK
        rbFoodItem.Enabled = ModeSwitchOK
    End Sub
#End Region

#Region "Form Event Handlers"
    ''' <summary>
    ''' Runs on every close path, Cancel, Escape, the window button or the Close at the end of a
    ''' save, and prompts only when no save has begun.
    ''' </summary>
    Private Sub frmInvAud_Items_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not mSaveClicked Then
                ' Commits a half-finished checkbox edit, so the row's new value is included in the
                ' comparison below.
                If dgv.CurrentCell IsNot Nothing AndAlso
                         dgv.IsCurrentRowDirty Then
                    dgv.EndEdit(DataGridViewDataErrorContexts.Commit)
                End If

                If CheckForChanges() Then
                    If MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        Cursor = Cursors.WaitCursor
                        ' The save handler closes the form itself on success.
                        btnSave.PerformClick()
                        ' A failed save clears mSaveClicked; the form then stays open.
                        If Not mSaveClicked Then e.Cancel = True
                        mChangesOccurred = False
                    Else
                        Cursor = Cursors.Default
                    End If

                    Cursor = Cursors.Default
                End If
            End If
        Catch ex As Exception
            ' Any error while prompting or saving keeps the form open, so pending changes are not
            ' lost.
            Cursor = Cursors.Default
            e.Cancel = True
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmInvItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Cursor = Cursors.WaitCursor

            ' The help file is found in a help folder beside the folder the program runs from.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "25200")

            Me.Icon = mResourceManager.GetIcon(4168)

            ' Must come before LoadUPCs, which drops UPCs whose item id is missing from the item
            ' snapshot that LoadFoodDistributionItems builds.
            LoadFoodDistributionItems()
            LoadUPCs()

            ' View-only mode hides Save and locks the grid; otherwise the Include column stays
            ' editable.
            If mFormMode = FormModeTypeEnum.ViewOnly Then
                btnCancel.Text = "Close"
                btnSave.Visible = False
                dgv.ReadOnly = True
            Else
                btnCancel.Text = "Cancel"
                btnSave.Visible = True
                dgv.ReadOnly = False

            End If

            ' Called directly to bind and format the grid for the first time, since the radio
            ' state may not change during load and the event might not fire.
            rbUPC_CheckedChanged(Nothing, Nothing)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only the Include column can be edited. An edit starting in any other column is cancelled,
    ''' even though those columns are bound to writable properties.
    ''' </summary>
    Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit
        Try
            Dim col As DataGridViewColumn
            col = dgv.Columns(e.ColumnIndex)
            Select Case col.Name
                Case dgvCol.Selected
                Case Else
                    e.Cancel = True
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the current cell first keeps an open edit from being tied to a row that moves
    ''' during the sort.
    ''' </summary>
    Private Sub dgv_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv.ColumnHeaderMouseClick
        Try
            Cursor = Cursors.WaitCursor
            dgv.CurrentCell = Nothing
            Dim Col As DataGridViewColumn = dgv.Columns(e.ColumnIndex)

            'switch grid on or off
            If rbUPC.Checked Then
                ' Cycles the sort direction per column. A column showing no arrow, or a descending
                ' one, sorts ascending, and an ascending one sorts descending. For example, clicks
                ' one, two and three on Description give ascending, descending and ascending.
                Select Case Col.HeaderCell.SortGlyphDirection
                    Case SortOrder.None
                        SetGlyphDir(Col, SortOrder.Ascending)
                        mUPCs = SortUPC(Col.Name, cSortDirection.Ascending)
                    Case SortOrder.Descending
                        SetGlyphDir(Col, SortOrder.Ascending)
                        mUPCs = SortUPC(Col.Name, cSortDirection.Ascending)
                    Case SortOrder.Ascending
                        SetGlyphDir(Col, SortOrder.Descending)
                        mUPCs = SortUPC(Col.Name, cSortDirection.Descending)
                End Select
            Else
                Select Case Col.HeaderCell.SortGlyphDirection
                    Case SortOrder.None
                        SetGlyphDir(Col, SortOrder.Ascending)
                        mFoodDistributionItems = Sort(Col.Name, cSortDirection.Ascending)
                    Case SortOrder.Descending
                        SetGlyphDir(Col, SortOrder.Ascending)
                        mFoodDistributionItems = Sort(Col.Name, cSortDirection.Ascending)
                    Case SortOrder.Ascending
                        SetGlyphDir(Col, SortOrder.Descending)
                        mFoodDistributionItems = Sort(Col.Name, cSortDirection.Descending)
                End Select
            End If
            ' The Sort helpers reorder the bound collection and return that same object, so the
            ' data source is unchanged and only a redraw is needed.
            dgv.Refresh()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Handling this event, even with an empty body, stops the grid from showing its own error
    ''' dialog for cell value errors.
    ''' </summary>
    Private Sub dgv_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv.DataError

    End Sub


    ''' <summary>
    ''' Wired to both radio buttons, so one switch fires twice, once for the button losing its check
    ''' and once for the one gaining it. Each call binds whichever list rbUPC currently selects.
    ''' </summary>
    Private Sub rbUPC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUPC.CheckedChanged, rbFoodItem.CheckedChanged

        Try

            Cursor = Cursors.WaitCursor
            If rbUPC.Checked Then
                dgv.DataSource = mUPCs
            Else
                dgv.DataSource = mFoodDistributionItems
            End If
            ' Must follow the binding, because the grid's columns are regenerated for the new data
            ' source.
            SetupGrid()


            dgv.Refresh()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Commits a pending checkbox edit so its value is compared and saved.
            dgv.EndEdit(DataGridViewDataErrorContexts.Commit)
            ' Set before any service call. The Close at the end of this method then skips the
            ' unsaved-changes prompt.
            mSaveClicked = True
            Dim FDIs As New FooddistributionItems

            ' Collects only items whose flag differs from the load snapshot. For example, an item
            ' loaded with False and now ticked is sent; one ticked and then unticked again is not.
            ' Items missing from the snapshot are never sent.
            For Each FDI As FoodDistributionItem In mFoodDistributionItems
                If mdicFDIOriginalvalues.ContainsKey(FDI.DistributionItemId) Then
                    If FDI.IsIncludeInInventoryAudit <> mdicFDIOriginalvalues(FDI.DistributionItemId) Then
                        FDIs.Add(FDI)
                    End If
                End If
            Next

            ' Nothing is sent to the service when no item changed.
            If FDIs.Count > 0 Then
                ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodDistributionItems(FDIs)
            End If

            'save UPC
            Dim UPCs As New UPCs
            ' The same comparison for UPCs, keyed by UPC code.
            For Each UP As UPC In mUPCs
                If mdicUPCOriginalvalues.ContainsKey(UP.UpcCd) Then
                    If UP.IsIncludeInInventoryAudit <> mdicUPCOriginalvalues(UP.UpcCd) Then
                        UPCs.Add(UP)
                    End If
                End If
            Next

            If UPCs.Count > 0 Then
                ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveUPCs(UPCs)
            End If


            ' Passes the whole in-memory item list, including the new flags, with its field
            ' mappings to the local reference data store for the food-instrument table.
            SaveActiveFoodDistributionItemsLocalReferenceData()

            DialogResult = System.Windows.Forms.DialogResult.OK

            Close()


        Catch ex As Exception
            ' Cleared so the closing handler treats the changes as unsaved again and prompts.
            mSaveClicked = False
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns True at the first row whose flag differs from its snapshot, checking items and then
    ''' UPCs. Reaching the end without a return yields False, the default value for Boolean.
    ''' </summary>
    Private Function CheckForChanges() As Boolean
        Dim FDIs As New FooddistributionItems
        For Each FDI As FoodDistributionItem In mFoodDistributionItems
            If mdicFDIOriginalvalues.ContainsKey(FDI.DistributionItemId) Then
                If FDI.IsIncludeInInventoryAudit <> mdicFDIOriginalvalues(FDI.DistributionItemId) Then
                    Return True
                End If
            End If
        Next

        Dim UPCs As New UPCs
        For Each UP As UPC In mUPCs
            If mdicUPCOriginalvalues.ContainsKey(UP.UpcCd) Then
                If UP.IsIncludeInInventoryAudit <> mdicUPCOriginalvalues(UP.UpcCd) Then
                    Return True
                End If
            End If
        Next


    End Function

#End Region

#Region "Data access helpers: Load"

    ''' <summary>
    ''' Replaces the item list with the active items from the service, sorted by id, and rebuilds
    ''' the flag snapshot from it.
    ''' </summary>
    Private Sub LoadFoodDistributionItems()

        mFoodDistributionItems.Clear()
        mFoodDistributionItems = GetActiveFoodDistributionItems()
        mFoodDistributionItems.Sort("DistributionItemId", SortDirection.Ascending)

        mdicFDIOriginalvalues.Clear()

        For Each fdi As FoodDistributionItem In mFoodDistributionItems
            ' Dictionary.Add throws on a duplicate key, so two items with the same id raise an
            ' error, which the Load handler reports.
            mdicFDIOriginalvalues.Add(fdi.DistributionItemId, fdi.IsIncludeInInventoryAudit)
        Next


    End Sub

    ''' <summary>
    ''' Keeps only UPCs mapped to one of the active items just loaded, then snapshots their flags.
    ''' </summary>
    Private Sub LoadUPCs()
        mUPCs.Clear()

        mUPCs = GetUpcs()

        ' Walks backwards so RemoveAt does not shift rows that are still to be checked.
        For i As Integer = mUPCs.Count - 1 To 0 Step -1
            Dim DID = mUPCs(i).DistributionItemID
            ' An id of 0 means the UPC is mapped to no item. For example, a UPC with id 0 is
            ' dropped, and one with id 17 stays only if item 17 is in the active list.
            If DID = 0 Then
                mUPCs.RemoveAt(i)
            Else
                If Not mdicFDIOriginalvalues.ContainsKey(DID) Then
                    mUPCs.RemoveAt(i)
                End If
            End If

        Next


        mdicUPCOriginalvalues.Clear()

        For Each upc As UPC In mUPCs
            ' A duplicate UpcCd would make Add throw, just as a duplicate item id does.
            mdicUPCOriginalvalues.Add(upc.UpcCd, upc.IsIncludeInInventoryAudit)
        Next

    End Sub

    ''' <summary>
    ''' Fetches every mapped UPC as a serialized XML string and fills a new UPC collection from it.
    ''' </summary>
    Private Function GetUpcs() As UPCs
        Dim serialized As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim ups As New UPCs
        ups.Clear()

        serialized = ServiceInstance.FoodInstrumentServices.GetAllMappedUPCs()
        translator.fromXML(serialized, ups)
        translator = Nothing

        Return ups
    End Function

    Private Sub SaveActiveFoodDistributionItemsLocalReferenceData()
        Dim lrd As New LocalCache.LocalReferenceData
        lrd.GetData(LocalCache.LocalReferenceData.TableEnum.FoodInstrument, FoodDistributionItemMapping.GetMappings, mFoodDistributionItems, Nothing, True)
    End Sub

    Private Function GetActiveFoodDistributionItems() As FooddistributionItems
        GetActiveFoodDistributionItems = Instance.FoodInstrumentServiceAgent.GetAllActiveFoodDistributionItems
    End Function

#End Region

#Region "Data access helpers: Modify"

    ''' <summary>
    ''' Sets up whichever list is bound. Columns are matched by property name, and any column not
    ''' named below is hidden.
    ''' </summary>
    Private Sub SetupGrid()


        dgv.RowHeadersVisible = False

        dgv.AllowUserToResizeRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToAddRows = False
        dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        dgv.AutoSize = False
        Dim Col As DataGridViewColumn
        For Each Col In dgv.Columns
            ' Programmatic mode means clicking a header only raises ColumnHeaderMouseClick, which
            ' does the sorting; the grid does not sort by itself.
            Col.SortMode = DataGridViewColumnSortMode.Programmatic
            Select Case Col.Name
                ' Both spellings are matched because the item and UPC types spell the id property
                ' differently. In the UPC view the id column is hidden and the UPC code takes its
                ' place.
                Case "DistributionItemId", "DistributionItemID"
                    Col.HeaderText = "Item ID"
                    Col.DisplayIndex = 1
                    Col.Width = 100
                    Col.Visible = Not rbUPC.Checked
                    Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Col.MinimumWidth = 15

                Case dgvCol.Description
                    Col.DisplayIndex = 2
                    Col.Width = 400
                    Col.Visible = True
                    Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Col.MinimumWidth = 15

                Case dgvCol.Selected
                    Col.HeaderText = "Include"
                    ' Mono generates each column of a list that is no IBindingList read-only.
                    Col.ReadOnly = False
                    ' Display index 0 puts the checkbox before the id and description columns,
                    ' which sit at 1 and 2.
                    Col.DisplayIndex = 0
                    Col.Width = 50
                    Col.Visible = True
                    Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Col.MinimumWidth = 15

                Case "UpcCd"
                    Col.HeaderText = "Item ID"
                    Col.DisplayIndex = 1
                    Col.Width = 100
                    Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Col.MinimumWidth = 15
                    Col.Visible = True

                Case "UpcDescription"
                    Col.HeaderText = "Description"
                    Col.DisplayIndex = 2
                    Col.Width = 400
                    Col.Visible = True
                    Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Col.MinimumWidth = 15

                Case Else
                    Col.Visible = False
            End Select
        Next

        ExpandLast(dgv, 0)

    End Sub

    ''' <summary>
    ''' Reorders the bound item list in place by the property named sortParam. The same object is
    ''' returned, so assigning the result back keeps the grid's source. A sort error is reported and
    ''' leaves the order unchanged.
    ''' </summary>
    Public Function Sort(ByVal sortParam As String, ByVal direction As cSortDirection) As FooddistributionItems
        Sort = mFoodDistributionItems
        Try
            Dim sorter As New ClassSorter(sortParam, SortByType.Property, direction)
            Sort.Sort(sorter)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try


    End Function

    ''' <summary>
    ''' The same operation for the UPC list.
    ''' </summary>
    Public Function SortUPC(ByVal sortParam As String, ByVal direction As cSortDirection) As UPCs
        SortUPC = mUPCs
        Try
            Dim sorter As New ClassSorter(sortParam, SortByType.Property, direction)
            SortUPC.Sort(sorter)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try


    End Function

    ''' <summary>
    ''' Shows a sort arrow only on the chosen column and clears all others. A later click on a
    ''' different column therefore starts from no arrow and sorts ascending.
    ''' </summary>
    Private Sub SetGlyphDir(ByVal SelCol As DataGridViewColumn, ByVal dir As SortOrder)
        Dim col As DataGridViewColumn
        For Each col In dgv.Columns
            If col.Name = SelCol.Name Then
                col.HeaderCell.SortGlyphDirection = dir
            Else
                col.HeaderCell.SortGlyphDirection = SortOrder.None
            End If
        Next
    End Sub

    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown
        Try
            Select Case e.KeyCode
                ' Enter saves and Escape cancels, even while the grid has focus.
                Case Keys.Enter
                    btnSave.PerformClick()
                Case Keys.Escape
                    btnCancel.PerformClick()
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing goes through the FormClosing handler, which asks about any unsaved flag changes.
        Me.Close()
    End Sub

#End Region


End Class
