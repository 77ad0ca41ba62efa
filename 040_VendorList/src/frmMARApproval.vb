' Lists pending MAR approval rows from the vendor service in a grid and lets the user filter them
' by peer group, category and subcategory, tick rows, stamp an approve or deny choice on them,
' save, and export to Excel. Load runs Initialize, which fetches the approvals, binds the grid,
' shows the tolerance label and fills the peer group and category combos, each with an ALL entry
' first. Any combo change runs FilterDatagrid, which builds a row filter from the three combos and
' rebinds the grid. Saving sends the whole dataset to the service and swaps in the dataset it
' returns, then filters again. mInitialLoad is the shared flag that keeps the combo handlers from
' filtering while Initialize is still building the combos.
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Vendor
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.Windows.Common.GuiUtils
Imports VendorAlerts

''' <summary>
''' Form that owns the approval dataset for its lifetime; every service call goes through
''' ServiceInstance.VendorServices, and handler exceptions are passed to HandleException with the
''' form title.
''' </summary>
Public Class frmMARApproval
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Wraps the approval dataset; its DataSet is replaced after each save by the dataset the
    ''' service returns.
    ''' </summary>
    Private mEBTMARApproval As EBTMARApproval
    Private mResourceManager As Common.ResourceManager
    ''' <summary>
    ''' Built in LoadCategoryComboBox; the category handler later filters its EbtCatSubcats
    ''' DefaultView to build the subcategory list.
    ''' </summary>
    Private mCats As EbtCategories
    Private mPeerGroups As PeerGroups
    ''' <summary>
    ''' True only while Initialize runs; the category handler then gives the subcategory combo just
    ''' ALL, and the peer group and subcategory handlers skip filtering.
    ''' </summary>
    Private mInitialLoad As Boolean

    Public Sub New(ByVal FormIcon As System.Drawing.Icon)
        InitializeComponent()
        ' The null-conditional call leaves the icon as Nothing when none is passed; otherwise the
        ' form gets its own clone of the icon.
        Me.Icon = FormIcon?.Clone()
    End Sub

#Region "Form Methods"

    ''' <summary>
    ''' Created on first use only, which is the read-only Selected column message in
    ''' CellContentClick.
    ''' </summary>
    Private ReadOnly Property ResourceManager() As Common.ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New Common.ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property

#Region "Initialize"

    ' Handles the initialization after the load of the UI.
    Private Sub Initialize()
        Dim oMARVariables As EBTMARVariables

        mEBTMARApproval = New EBTMARApproval(New dsEBTMARApproval)
        ' The empty dataset given to the constructor is replaced right away by the service data;
        ' AcceptChanges marks the loaded rows unchanged, so HasChanges at closing reflects only
        ' user edits.
        mEBTMARApproval.DataSet = GetMARApprovals()
        mEBTMARApproval.DataSet.AcceptChanges()

        ' With no rows the grid stays unbound and the approve/deny and save controls are disabled.
        If (mEBTMARApproval.DataSet.MARApproval.Rows.Count > 0) Then
            dgvMARApprovals.DataSource = mEBTMARApproval.DataSet.MARApproval
        Else
            cboApproveDeny.Enabled = False
            btnApproveDeny.Enabled = False
            btnSave.Enabled = False
        End If

        ' Use a checkbox header for the selection column
        Dim OurHeader As New WIC.Windows.Common.DataGridViewCheckboxHeader()
        ' The custom header draws a checkbox; ColumnHeaderMouseClick copies its state into every
        ' row.
        dgvMARApprovals.Columns("Selected").HeaderCell = OurHeader
        dgvMARApprovals.Columns("Selected").HeaderText = ""
        dgvMARApprovals.Columns("Selected").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        'numerics to be right-aligned
        dgvMARApprovals.Columns("Quantity").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvMARApprovals.Columns("CurrentMAR").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvMARApprovals.Columns("NewMAR").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvMARApprovals.Columns("CategoryMAR").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvMARApprovals.Columns("AveragePrice").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Repaints the grid so the new header alignments show.
        dgvMARApprovals.Invalidate()

        ' Label for Max Percent Change.
        oMARVariables = New EBTMARVariables(Me.GetMARVariables)
        ' The tolerance is stored as a fraction and shown as a whole percent, e.g. 0.15 becomes 15
        ' and the label reads "15%".
        lblPercentTolerance.Text = Math.Round(oMARVariables.MarVariables(False).MaxPercentTolerance * 100, 0) & "%"

        ' Setting the category combo's index in LoadCategoryComboBox can raise its
        ' SelectedIndexChanged handler, which still sees mInitialLoad as True here.
        LoadPeerGroupComboBox()
        LoadCategoryComboBox()
    End Sub

    ''' <summary>
    ''' Fills the category combo from the food instrument service, with a synthetic ALL row at the
    ''' top.
    ''' </summary>
    Private Sub LoadCategoryComboBox()
        Dim oDSFoodInstruments As dsFoodInstruments
        Dim oCatSubcatsRow As dsFoodInstruments.EbtCatSubcatsRow

        oDSFoodInstruments = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEbtCatSubcatDataset(False)

        mCats = New EbtCategories(oDSFoodInstruments)
        oCatSubcatsRow = oDSFoodInstruments.EbtCatSubcats.NewRow

        ' The ALL row uses Cat "00" and Subcat "000", and every other text column gets an empty
        ' string rather than being left null.
        oCatSubcatsRow.Cat = "00"
        oCatSubcatsRow.Subcat = "000"
        oCatSubcatsRow.CatDescription = "ALL"
        oCatSubcatsRow.SubcatDescription = "ALL"
        oCatSubcatsRow.CatDisplay = "ALL"
        oCatSubcatsRow.SubcatDisplay = "ALL"
        oCatSubcatsRow.Display = ""
        oCatSubcatsRow.UoM = ""
        oCatSubcatsRow.Active = ""
        oCatSubcatsRow.Mapped = ""
        oCatSubcatsRow.Flag = ""
        oCatSubcatsRow.ShortDesc = ""
        oCatSubcatsRow.IssuedTo = ""
        ' Inserting at position 0 makes ALL the first item, so SelectedIndex 0 below selects it.
        mCats.DataSet.Tables("EbtCatSubcats").Rows.InsertAt(oCatSubcatsRow, 0)

        mCats.Fill(cboCategory)
        cboCategory.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Fills the peer group combo from XML that the Translator reads into mPeerGroups; with no peer
    ''' groups, no ALL entry is added and the combo is left without a data source.
    ''' </summary>
    Private Sub LoadPeerGroupComboBox()
        Dim oPeerGroup As Vendor.PeerGroup
        Dim oTranslator As DRALENIA.BPDS.DataAccess.Translator

        ' Get the peer group data.
        mPeerGroups = New Vendor.PeerGroups
        oPeerGroup = New PeerGroup
        oTranslator = New DRALENIA.BPDS.DataAccess.Translator
        oTranslator.fromXML(ServiceInstance.VendorServices.GetPeerGroups, mPeerGroups)

        If mPeerGroups.Count > 0 Then
            ' Add All option for combo box.
            oPeerGroup = New Vendor.PeerGroup
            oPeerGroup.Description = "ALL"
            oPeerGroup.PeerGroupCode = 0
            ' ALL carries code 0, so sorting by ascending code keeps it first as long as every
            ' real code is above 0.
            mPeerGroups.Insert(0, oPeerGroup)
            mPeerGroups.Sort("PeerGroupCode", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            cboPeerGroup.DataSource = mPeerGroups
            cboPeerGroup.DisplayMember = "Description"
            cboPeerGroup.ValueMember = "PeerGroupCode"
        End If
    End Sub

    ''' <summary>
    ''' Checks the raw service XML with CheckForException before parsing, then reads it into a new
    ''' typed dataset that is returned through the function name.
    ''' </summary>
    Private Function GetMARApprovals() As dsEBTMARApproval
        Dim sXMLResponse As String
        Dim oStringReader As System.IO.StringReader
        Dim oDSTranslator As Common.DataSetTranslator

        ' Return the MAR Approval data.
        sXMLResponse = ServiceInstance.VendorServices.GetMARApprovals
        oDSTranslator = New WIC.Common.DataSetTranslator
        oDSTranslator.CheckForException(sXMLResponse)
        oStringReader = New System.IO.StringReader(sXMLResponse)

        ' Create a new MAR Approval instance and populate with updated values.
        GetMARApprovals = New dsEBTMARApproval
        GetMARApprovals.ReadXml(oStringReader)
    End Function

    ''' <summary>
    ''' Serializes the entire current dataset, including rows hidden by the filter, through
    ''' DataSetTranslator and sends it to the service. The checked response is read into a new
    ''' dataset, which the caller uses in place of the old one.
    ''' </summary>
    Private Function SaveMARApprovals() As dsEBTMARApproval
        Dim sXMLResponse As String
        Dim sBusObjects As String = String.Empty
        Dim oStringReader As System.IO.StringReader
        Dim oDSTranslator As Common.DataSetTranslator
        Dim values As Object

        values = mEBTMARApproval.DataSet

        ' Use DataSetTranslator to pass in a DataSet
        oDSTranslator = New Common.DataSetTranslator

        ' sBusObjects starts empty and is the string handed to the service on the next call.
        oDSTranslator.WriteXMLResponse(values, sBusObjects, "", "")

        ' Save/Update the data.
        sXMLResponse = ServiceInstance.VendorServices.SaveMARApprovals(sBusObjects)
        oDSTranslator.CheckForException(sXMLResponse)
        oStringReader = New System.IO.StringReader(sXMLResponse)

        ' Create a new MAR Approval instance and populate with updated values.
        SaveMARApprovals = New dsEBTMARApproval
        SaveMARApprovals.ReadXml(oStringReader)
    End Function

    ''' <summary>
    ''' Same fetch, check and parse steps as GetMARApprovals, for the settings behind the tolerance
    ''' label.
    ''' </summary>
    Private Function GetMARVariables() As dsEBTMARVariables
        Dim sXMLResponse As String
        Dim oStringReader As System.IO.StringReader
        Dim oDSTranslator As Common.DataSetTranslator

        ' Return the MAR Variables data.
        sXMLResponse = ServiceInstance.VendorServices.GetEBTMARVariables
        oDSTranslator = New WIC.Common.DataSetTranslator
        oDSTranslator.CheckForException(sXMLResponse)
        oStringReader = New System.IO.StringReader(sXMLResponse)

        ' Create a new MAR Variables instance and populate with updated values.
        GetMARVariables = New dsEBTMARVariables
        GetMARVariables.ReadXml(oStringReader)
    End Function

#End Region

#End Region

#Region "Events"

#Region "Form"

    ''' <summary>
    ''' Combo Text decides whether a filter part is used, and SelectedValue supplies its value. For
    ''' example, peer group 3, category "02" and subcategory ALL give "PeerGroup = '3' AND Cat =
    ''' '02' ".
    ''' </summary>
    Private Sub FilterDatagrid()
        Dim strFilter As String = ""

        ' build filter message
        If cboPeerGroup.Text = "ALL" And cboCategory.Text = "ALL" And cboSubCategory.Text = "ALL" Then
            ' When all three combos show ALL, the always-true expression matches every row.
            strFilter = "1 = 1"
        Else
            If cboPeerGroup.Text <> "ALL" Then
                If strFilter.Trim.Length = 0 Then
                    strFilter = "PeerGroup = '" & cboPeerGroup.SelectedValue & "' "
                Else
                    strFilter = strFilter & "AND PeerGroup = '" & cboPeerGroup.SelectedValue & "' "
                End If
            End If
            If cboCategory.Text <> "ALL" Then
                If strFilter.Trim.Length = 0 Then
                    strFilter = "Cat = '" & cboCategory.SelectedValue & "' "
                Else
                    strFilter = strFilter & "AND Cat = '" & cboCategory.SelectedValue & "' "
                End If
            End If
            If cboSubCategory.Text <> "ALL" Then
                If strFilter.Trim.Length = 0 Then
                    strFilter = "SubCat = '" & cboSubCategory.SelectedValue & "' "
                Else
                    strFilter = strFilter & "AND SubCat = '" & cboSubCategory.SelectedValue & "' "
                End If
            End If
        End If

        ' Passes the expression and an empty second argument to the wrapper, then rebinds the grid
        ' to the MARApproval table.
        mEBTMARApproval.MARApproval(strFilter, "")
        dgvMARApprovals.DataSource = mEBTMARApproval.DataSet.MARApproval
        dgvMARApprovals.Refresh()
    End Sub

    ' Saving Dataset Changes
    Public Sub SaveDatasetChanges()

        ' Save changes
        mEBTMARApproval.DataSet = SaveMARApprovals()

        MsgBox("Changes saved successfully.", MsgBoxStyle.Information, Me.Text)
        ' The grid is rebound to the new dataset's table with the current combo filter.
        FilterDatagrid()

    End Sub

    'outputs a MAR Approval data field to an Excel file.  We could write this function over
    'and over again for every screen that must export data to Excel, or we could put it here and 
    'call it.
    Private Sub ExportMARApprovalDataExcelFile(ByVal filename As String)
        Dim ExportSheetsArray() As String = {"MAR Approval Data File"}
        ' The sheet is built from the grid control, not from the dataset, with Visible as the
        ' included element state.
        CreateExcelWorkbook(filename, ExportSheetsArray, DataSetFromDataGridView(Me.dgvMARApprovals, DataGridViewElementStates.Visible, DataGridViewElementStates.None))
    End Sub

    ''' <summary>
    ''' Handles the loading of the form and initializing its controls.
    ''' 
    ''' Created:  02/16/2009
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMARApproval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file path is resolved under the application base directory, and F1 opens the
        ' topic by ID for this form.
        Me.Cursor = Cursors.WaitCursor

        ' Referencing help messages through xml file.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & Common.HelpIntegration.GetHelpPath(Common.HelpIntegration.MainExecutableEnum.Vendor, Common.HelpIntegration.MainExecutableModeEnum.Normal)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "21400")

        Try
            ' mInitialLoad is cleared in Finally, so the combo handlers filter again even if
            ' Initialize throws.
            mInitialLoad = True
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mInitialLoad = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Prompts to save unsaved edits before the form closes; answering No closes without saving.
    ''' </summary>
    Private Sub frmMARApproval_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Response As MsgBoxResult
        Dim CurrentCell As DataGridViewCell

        Try
            ' To force commit, end cell edit and reset current cell 
            If dgvMARApprovals.IsCurrentCellInEditMode Then
                ' Moving the current cell off and back commits a value still in edit mode, so
                ' HasChanges sees it.
                dgvMARApprovals.SuspendLayout()
                CurrentCell = dgvMARApprovals.CurrentCell
                dgvMARApprovals.CurrentCell = Nothing
                dgvMARApprovals.EndEdit()
                dgvMARApprovals.CurrentCell = CurrentCell
                dgvMARApprovals.ResumeLayout()
            End If

            ' Check to see if changes were made and inform user to save.
            If mEBTMARApproval.DataSet.HasChanges() Then
                ' Closing is cancelled only when the save fails, so the edits stay on screen.
                Response = MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
                If Response = MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    ' If the save throws, control jumps to the Catch before the reset to False,
                    ' which cancels the close.
                    e.Cancel = True
                    SaveDatasetChanges()
                    e.Cancel = False
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' EndEdit pushes a pending cell value into the dataset before the save sends it.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            dgvMARApprovals.EndEdit()
            SaveDatasetChanges()
            ' Marks the saved dataset unchanged, so closing right after a save does not ask again.
            mEBTMARApproval.DataSet.AcceptChanges()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Close still raises FormClosing, so unsaved edits are offered for saving.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cboPeerGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPeerGroup.SelectedIndexChanged
        Try
            If mInitialLoad = False Then
                FilterDatagrid()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' While loading, the subcategory combo only gets ALL. Otherwise, when the selected value is a
    ''' String, the subcategories of that category are listed after ALL. The grid is filtered in
    ''' both cases.
    ''' </summary>
    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        Dim oRows As DataView
        Dim ctr As Integer
        Dim strUpdateFilterType As String
        Dim alAddValues As ArrayList

        Try
            If mInitialLoad Then
                cboSubCategory.DataSource = Nothing
                alAddValues = New ArrayList
                alAddValues.Add(New AddValue("ALL", "ALL"))
                cboSubCategory.DataSource = alAddValues
                cboSubCategory.DisplayMember = "Display"
                cboSubCategory.ValueMember = "Value"
                cboSubCategory.SelectedIndex = 0
            Else

                strUpdateFilterType = cboCategory.SelectedValue.GetType.ToString.ToLower
                If cboCategory.SelectedValue.GetType.ToString.ToLower = "system.string" Then
                    oRows = mCats.DataSet.Tables("EbtCatSubcats").DefaultView
                    ' The filter stays on the table's shared DefaultView until the next category
                    ' change; with no matching rows, the subcategory list keeps its earlier items.
                    oRows.RowFilter = "Cat = '" & cboCategory.SelectedValue & "'"
                    oRows.Sort = "Display ASC"
                    If oRows.Count > 0 Then
                        ' With combo box an item is selected it executes selected index change event.
                        cboSubCategory.DataSource = Nothing
                        alAddValues = New ArrayList
                        alAddValues.Add(New AddValue("ALL", "ALL"))

                        ' sort by display and manually add "all" at beginning
                        For ctr = 0 To oRows.Count - 1
                            ' Each item shows SubcatDisplay and carries Subcat as its value, which
                            ' FilterDatagrid uses for the SubCat part.
                            alAddValues.Add(New AddValue(CStr(oRows.Item(ctr).Item("SubcatDisplay")), CStr(oRows.Item(ctr).Item("Subcat"))))
                        Next
                        cboSubCategory.DataSource = alAddValues
                        cboSubCategory.DisplayMember = "Display"
                        cboSubCategory.ValueMember = "Value"
                        cboSubCategory.SelectedIndex = 0
                    End If
                End If
            End If

            FilterDatagrid()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cboSubCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubCategory.SelectedIndexChanged
        Try
            If mInitialLoad = False Then
                FilterDatagrid()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Clicks on Selected cells show a warning only when that column is read-only; RowIndex -1 is
    ''' the header row and is ignored.
    ''' </summary>
    Private Sub dgvMARApprovals_CellContentClick(ByVal sender As System.Object, _
         ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMARApprovals.CellContentClick
        Try
            If e.RowIndex > -1 Then
                If dgvMARApprovals.Columns("Selected").ReadOnly Then
                    If dgvMARApprovals.Columns(e.ColumnIndex).Name = "Selected" Then
                        ' Resource message 5109 is filled in with the action and item names.
                        MsgBox(String.Format(ResourceManager.GetString(5109), "Approve", "MAR Prices"), MsgBoxStyle.Exclamation, "MAR Approvals")
                    End If
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvMARApprovals_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvMARApprovals.ColumnHeaderMouseClick
        Dim ctr As Integer

        Try
            dgvMARApprovals.EndEdit()

            ' Only a click on the Selected header copies the header checkbox state into every grid
            ' row; EndEdit first commits any cell being edited.
            If e.ColumnIndex = dgvMARApprovals.Columns("Selected").Index Then
                For ctr = 0 To dgvMARApprovals.Rows.Count - 1
                    dgvMARApprovals.Rows(ctr).Cells("Selected").Value = CType(dgvMARApprovals.Columns("Selected").HeaderCell, WIC.Windows.Common.DataGridViewCheckboxHeader).CheckboxHeaderState
                Next
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnApproveDeny_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApproveDeny.Click
        Dim ctr As Integer

        Try
            ' Every row whose Selected cell is True gets the combo's current item in its
            ' ApproveDeny cell; unticked rows keep their value.
            For ctr = 0 To dgvMARApprovals.Rows.Count - 1
                If dgvMARApprovals.Rows(ctr).Cells("Selected").Value = True Then
                    dgvMARApprovals.Rows(ctr).Cells("ApproveDeny").Value = cboApproveDeny.SelectedItem
                End If
            Next
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dataGridView1_CellPainting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvMARApprovals.CellPainting
        ' Runs for every cell painted and hands the drawing of the header sort glyph to GuiUtils.
        WIC.Windows.Common.GuiUtils.PaintSortGlyphOnDGVHeader(dgvMARApprovals, e)
    End Sub
#End Region

    'This is the event handler for the Export to Excel button
    Private Sub btnExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcelExport.Click
        Try
            Dim ExportFilepath As String

            ' An empty grid stops the export before the file prompt.
            If dgvMARApprovals.Rows.Count = 0 Then
                MsgBox("There is no MAR Approval Data to export", MsgBoxStyle.OkOnly, "No MAR Approval Data")
                Exit Sub
            End If

            ExportFilepath = GetExportFilepath("MARApprovalData", "*.xls|*.xls")
            ' The code treats an empty path as the user choosing no file, and nothing is written.
            If ExportFilepath.Length > 0 Then
                Me.Cursor = Cursors.WaitCursor
                ExportMARApprovalDataExcelFile(ExportFilepath)
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            ' Resets the cursor here as well, because an export failure skips the reset in the Try
            ' block.
            Me.Cursor = Cursors.Default
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Read-only display and value pair for the subcategory combo, bound through its "Display" and
    ''' "Value" property names.
    ''' </summary>
    Public Class AddValue
        Private mDisplay As String
        Private mValue As String

        Public Sub New(ByVal Display As String, ByVal Value As String)
            mDisplay = Display
            mValue = Value
        End Sub

        Public ReadOnly Property Display() As String
            Get
                Return mDisplay
            End Get
        End Property

        Public ReadOnly Property Value() As String
            Get
                Return mValue
            End Get
        End Property
    End Class

#End Region

End Class
