' Lets a user review and override MAR prices for one peer group, EBT category, subcategory and
' optional quantity at a time, and sends the edited prices back to the vendor services. Initialize
' loads the category, subcategory and peer-group lists, the override dataset for the selected peer
' group and the tolerance setting, then binds the grid through ShowSelectedMARs. Edits reach the
' dataset through UpdateDatasetRow and set mChangesToSave. SaveChanges then verifies input, copies
' the bulk New MAR price into checked rows, collects rows flagged "U" and posts them as XML.
' Handlers detach and re-attach the CellContentClick handler around bulk changes to the Selected
' checkboxes.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.IO

Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports WIC.Vendor
Imports Infragistics.Win.UltraWinEditors

Public Class frmMAROverride

    ''' <summary>
    ''' One trace source for the whole class, named after its full type name, with every level
    ''' enabled.
    ''' </summary>
    Private Shared mTS As New TraceSource(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.FullName, SourceLevels.All)
    ''' <summary>
    ''' Category and subcategory lists are built once from the same dataset in Initialize and reused
    ''' by the combo handlers.
    ''' </summary>
    Private mCats As EbtCategories
    Private mSubcats As EbtSubCategories
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mPeerGroups As PeerGroups
    ''' <summary>
    ''' Holds the override rows for the currently selected peer group; it is replaced whenever the
    ''' peer group changes.
    ''' </summary>
    Private mMAROverride As EBTMAROverride
    Private mControlsInitialized As Boolean
    ''' <summary>
    ''' Set by UpdateDatasetRow and cleared after a successful save or when the user declines to
    ''' save; it drives the save prompts.
    ''' </summary>
    Private mChangesToSave As Boolean
    Private mEBTMAR As EBTMARVariables
    ''' <summary>
    ''' Stored as a fraction, so 0.1 is reported to the user as 10%.
    ''' </summary>
    Private mTolerance As Double = 0 ' Tolerance amount retrieved from EBTMARVariables MaxPercentTolerance column
    Private mSelectedMARValue As Double = 0 ' Data value entered in the CurrentMAR column before edit operation
    Private mTestSelectedMARValue As Boolean = False ' Used to test that the changed value is within tolerance
    ' CVB constants.
    Private Const CVBCategory As String = "19"
    Private Const BroadbandSubcategory As String = "000"

    ''' <summary>
    ''' The icon is cloned so the form owns its own copy; a Nothing icon leaves Icon as Nothing.
    ''' </summary>
    Public Sub New(ByVal FormIcon As System.Drawing.Icon)
        InitializeComponent()
        mTS.TraceInformation("{0} New()", Now)
        Me.Icon = CType(FormIcon?.Clone(), System.Drawing.Icon)
    End Sub

    ''' <summary>
    ''' Verify sets mResourceManager to Nothing when it finishes, so this property recreates it on
    ''' demand before any later lookup.
    ''' </summary>
    Private ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New WIC.Common.ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property

    ''' <summary>
    ''' The order matters: combos are filled, the peer group's data is loaded, and only then is
    ''' mControlsInitialized set, so combo change events raised while filling are ignored. The
    ''' tolerance is read before the first grid load.
    ''' </summary>
    Private Sub Initialize()
        ' initialize ebt subcategory combo
        Dim oHeader As DataGridViewCheckboxHeader
        Dim translator As New Translator
        uccEffectiveDate.AllowNull = False
        Dim oDS As dsFoodInstruments
        ' Category data is fetched only on the first call and kept for the life of the form.
        If mCats Is Nothing Then

            oDS = Instance.FoodInstrumentServiceAgent().GetEbtCatSubcatDataset(False)

            ' Don't allow the user to change the CVB food category.
            mSubcats = New EbtSubCategories(oDS) ' We'll filter the subcategory list after the CAT has been selected
            mSubcats.ExcludeCategory = CVBCategory
            mSubcats.ExcludeSubCategory = BroadbandSubcategory
            mCats = New EbtCategories(oDS)
            mCats.ExcludeCategory = CVBCategory
        End If

        ' With no category rows both combos stay empty and no subcategory filter is set.
        If mCats.DataSet.EbtCatSubcats.Rows.Count > 0 Then

            mCats.Fill(cboEbtCategory)
            ' The subcategory list is narrowed to the category that the combo selects after
            ' filling.
            mSubcats.CatFilter = CStr(cboEbtCategory.SelectedValue)
            mSubcats.Fill(cboEbtSubcategory)
        End If
        mPeerGroups = New WIC.Vendor.PeerGroups
        translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices().GetPeerGroups(), CType(mPeerGroups, DRALENIA.BPDS.BusinessObjectCollection))
        ' With no peer groups the combo gets no data source, and the MAR load below receives an
        ' empty peer group string.
        If mPeerGroups.Count > 0 Then
            mPeerGroups.Sort("PeerGroupCode", SortDirection.Ascending)

            cboPeerGroups.DataSource = mPeerGroups
            cboPeerGroups.DisplayMember = "Description"
            cboPeerGroups.ValueMember = "PeerGroupCode"
        End If

        uccEffectiveDate.Value = Date.Now()

        ' Loads the override rows for whichever peer group the sorted combo selects first.
        mMAROverride = New EBTMAROverride(GetMAROverride(CStr(cboPeerGroups.SelectedValue)))

        mControlsInitialized = True
        dgvMAROverride.AutoGenerateColumns = False

        ' The custom header cell gives the Selected column a check-all box; AreAnyDGVItemsSelected
        ' and the header-click handler read its state.
        oHeader = New DataGridViewCheckboxHeader
        dgvMAROverride.Columns("Selected").HeaderCell = oHeader
        dgvMAROverride.Columns("Selected").HeaderText = ""
        dgvMAROverride.Columns("Selected").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        dgvMAROverride.Columns("CurrentMAR").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvMAROverride.Columns("PreviousMAR").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvMAROverride.Columns("CategoryMAR").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvMAROverride.Columns("AveragePrice").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvMAROverride.Columns("StandardDev").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        mEBTMAR = New EBTMARVariables(GetMARVariables())
        ' MaxPercentTolerance is read from the MarVariables row and becomes the fraction used in
        ' dgvMAROverride_CellValidating.
        mTolerance = Convert.ToDouble(mEBTMAR.MarVariables(False)("MaxPercentTolerance"))

        ShowSelectedMARs(True)

    End Sub

    ''' <summary>
    ''' Rebinds the grid to the rows matching the current peer group, category and subcategory, plus
    ''' the quantity filter when that is a non-zero number. Pass True to first reset the quantity
    ''' box to the first matching row's quantity. Example filter: "PeerGroup = 3 and Cat = 2 and
    ''' Subcat = 1 and Quantity = 16".
    ''' </summary>
    Private Sub ShowSelectedMARs(Optional ByVal bSetIntialFilterQty As Boolean = False)
        Dim filter As String
        Try

            ' Remove event handler for native DGV control, set the New Price UMaskedEditControl to hidden when the SetNewMARPriceEnabledDisabled() gets called below and then re-enable
            RemoveHandler Me.dgvMAROverride.CellContentClick, AddressOf SetNewMARPriceEnabledDisabledDGVHandler

            ' An empty string comes back here if any combo has no selection.
            filter = GetInitialFilterString()

            If bSetIntialFilterQty Then
                Me.umeQuantityFilter.Text = GetInitialQtyValue() ' Make the default value of the qty filter the same as the first row
            End If

            ' A blank, non-numeric or zero quantity adds no quantity clause, so every quantity for
            ' the combination is shown.
            If IsNumeric(Me.umeQuantityFilter.Text) AndAlso CDec(Me.umeQuantityFilter.Text) <> 0 Then
                ' The Key Support DB UPC table for each peer group could have multiple UPCs for the same Cat/Subcat Combo but only one UPC is
                ' being saved in the EBTMAR table when they are changed. The difference is in the qty between the different UPCs in the UPC table.
                filter = filter & " and Quantity = " & Me.umeQuantityFilter.Text
            End If

            ' Reset the values used to check if the user is entering an invalid MAR price
            ' outside the tolerance that is set in the EBTMarVariables.MaxPercentageTolerance DB table.
            mSelectedMARValue = 0
            ' The tolerance check stays off until dgvMAROverride_CellEnter records a starting
            ' value for the new binding.
            mTestSelectedMARValue = False

            Me.dgvMAROverride.DataSource = mMAROverride.MAROverride(filter, "")
            ' Puts the caret on the first row's CurrentMAR cell so the user can start typing a
            ' price immediately.
            If Me.dgvMAROverride.Rows.Count > 0 Then
                Me.dgvMAROverride.ClearSelection()
                Me.dgvMAROverride.CurrentCell = Me.dgvMAROverride.Rows(0).Cells("CurrentMAR")
                Me.dgvMAROverride.CurrentCell.Selected = True
            End If

            ClearDGVSelectedHeaderColumnCheckBox()
            ' Rebinding clears the row checkboxes, so the New MAR price box is disabled and
            ' emptied here.
            SetNewMARPriceEnabledDisabled()
            ' Re-add event
            AddHandler Me.dgvMAROverride.CellContentClick, AddressOf SetNewMARPriceEnabledDisabledDGVHandler
        Catch exc As Exception
            Throw
        End Try
    End Sub

    ' Get the first quantity value out of the rows of the initial filter
    Private Function GetInitialQtyValue() As String
        Dim sQty As String = ""
        Dim ds As dsEBTMAROverride.MAROverrideDataTable
        Dim dv As DataView
        Dim em As EBTMAROverride

        Try
            em = New EBTMAROverride(GetMAROverride(CStr(cboPeerGroups.SelectedValue)))
            ' The table is created only to obtain the Quantity column name.
            ds = New dsEBTMAROverride.MAROverrideDataTable
            dv = em.MAROverride(GetInitialFilterString(), "")
            mTS.TraceInformation("dvGetInitialQtyValue.Count:{0}", dv.Count)
            For Each rowView As DataRowView In dv
                sQty = rowView(ds.QuantityColumn.ColumnName).ToString
                Exit For
            Next

        Catch exc As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, exc.Message)
        End Try

        Return sQty

    End Function

    ' Return a filter string to show only the records of the first category listed in the dropdown
    Private Function GetInitialFilterString() As String
        Dim filter As String = ""
        Try
            filter = "PeerGroup = " & Me.cboPeerGroups.SelectedValue.ToString & _
                                    " and Cat = " & Me.cboEbtCategory.SelectedValue & _
                                    " and Subcat = " & Me.cboEbtSubcategory.SelectedValue
        Catch exc As Exception

        End Try

        Return filter
    End Function

    ''' <summary>
    ''' Fetches the peer group's override rows as XML, passes the response to CheckForException
    ''' before parsing, and reads it into a typed dataset.
    ''' </summary>
    Private Function GetMAROverride(ByVal peerGroup As String) As dsEBTMAROverride
        Dim s As String = ""
        s = WIC.ServiceAgents.ServiceInstance.VendorServices().LoadMAROverride(peerGroup, False)
        Dim tr As New DataSetTranslator
        tr.CheckForException(s)
        Dim sr As New StringReader(s)
        Dim ds As New dsEBTMAROverride
        ds.ReadXml(sr)
        Return ds
    End Function

    ''' <summary>
    ''' Same fetch-check-parse sequence as GetMAROverride, for the MAR variable settings that supply
    ''' the tolerance.
    ''' </summary>
    Private Function GetMARVariables() As dsEBTMARVariables
        Dim objMARVars As String
        objMARVars = WIC.ServiceAgents.ServiceInstance.VendorServices().GetEBTMARVariables()
        Dim tr As New DataSetTranslator
        tr.CheckForException(objMARVars)
        Dim sr As New StringReader(objMARVars)
        Dim ds As New dsEBTMARVariables
        ds.ReadXml(sr)
        Return ds
    End Function

    ''' <summary>
    ''' Verify throws FormVerificationException on any broken rule, so nothing is sent and no flags
    ''' are reset when input is invalid. When no row is flagged "U", nothing is sent and
    ''' mChangesToSave is left as it was.
    ''' </summary>
    Private Sub SaveChanges()
        ' Verify the user input
        Verify()

        ' - Check if there are any selected rows in the grid
        ApplyMARNewMARPriceToSelectedRowsIfNeeded()

        ' - Run the Patch
        Dim changelist As EBTMAR = BuildMARChangeList()
        ' Only rows flagged "U" become new EBTMAR rows, so an empty list means nothing was edited.
        If changelist.DataSet.newEBTMAR.Rows.Count > 0 Then

            Dim s As String = String.Empty
            Dim ds As Object = changelist.DataSet
            Dim _translator As New WIC.Common.DataSetTranslator
            _translator.WriteXMLResponse(ds, s, "", "")
            Dim t As String = WIC.ServiceAgents.ServiceInstance.VendorServices().SaveNewMARs(s, True)
            ' The save response is checked in the same way as the load responses.
            _translator.CheckForException(t)

            ClearDGVSelectedHeaderColumnCheckBox()
            ClearDGVSelectedAllRowsInGrid()
            ' Saved rows lose their "U" flag so the next save does not send them again.
            For Each row As dsEBTMAROverride.MAROverrideRow In Me.mMAROverride.DataSet.MAROverride.Rows
                If row.Flag = "U" Then
                    row.Flag = " "
                End If
            Next
            mTS.TraceInformation("Changes saved")
            mChangesToSave = False

        Else
            mTS.TraceInformation("There were no changes to save.")
        End If

    End Sub

    ''' <summary>
    ''' Converts each row flagged "U" into a new EBTMAR row, using the form's effective date and the
    ''' current time. Each row's calculation method description is mapped to its external ID through
    ''' the local dictionary cache. A duplicate description in that list makes Add throw, and a row
    ''' whose description is not in the list makes Item throw.
    ''' </summary>
    Private Function BuildMARChangeList() As EBTMAR
        Dim mar As New EBTMAR(New dsEBTMAR)
        Dim hmDictCalcMethods As Dictionary(Of String, String)
        Dim dictCalcMethods As DictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EBTMARCalculationMthd, False, False)
        hmDictCalcMethods = New Dictionary(Of String, String)
        Dim rowMAR As dsEBTMAROverride.MAROverrideRow
        For Each calcMethod As DictionaryListItem In dictCalcMethods
            hmDictCalcMethods.Add(calcMethod.Description, calcMethod.ExternalID)
        Next

        For Each rowMAR In mMAROverride.DataSet.MAROverride.Rows
            If rowMAR.Flag = "U" Then
                mar.AddNewEBTMARRow(rowMAR.PeerGroup, rowMAR.UPC, rowMAR.Cat, rowMAR.Subcat, Convert.ToDateTime(uccEffectiveDate.Value), rowMAR.CurrentMAR, rowMAR.CategoryMAR, Date.Now, hmDictCalcMethods.Item(rowMAR.CalculationMethod))
            End If
        Next

        Return mar
    End Function

    ''' <summary>
    ''' Exports only the grid's visible rows and columns, not the whole dataset, under a single
    ''' title line.
    ''' </summary>
    Private Sub ExportMARPriceDataExcelFile(ByVal filename As String)
        Dim sTitles(0) As String
        sTitles(0) = "Override MAR Prices Data File"    ' Report title for info sub-block
        Utilities.CreateExcelWorkbook(filename, sTitles, _
            Utilities.DataSetFromDataGridView(Me.dgvMAROverride, System.Windows.Forms.DataGridViewElementStates.Visible))
    End Sub

#Region " Event handlers "

    ' If you don't override this, a keypress of Enter only kicks the 
    ' default button even if another control is activated
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Enter in the quantity filter refreshes the grid, and returning False without calling the
        ' base skips the form's default-button handling. Enter in any other control follows normal
        ' dialog processing.
        Select Case keyData
            Case Keys.Enter
                Dim strControl As String

                strControl = Me.ActiveControl.Name
                Select Case strControl
                    Case Me.umeQuantityFilter.Name
                        'retrieve the data to display based on current filter selection
                        ShowSelectedMARs()
                        mTS.TraceInformation("ProcessDialogKey->Keys.Return->ActiveControl->umeQuantityFilter->ShowSelectedMARs() Performed")
                        Return False
                End Select

        End Select

        Return MyBase.ProcessDialogKey(keyData)

    End Function

    ''' <summary>
    ''' When unsaved changes exist, Yes saves them before closing. A failed save is reported through
    ''' HandleException, and the close is not cancelled here.
    ''' </summary>
    Private Sub frmMAROverride_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If mChangesToSave Then
                If MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, CStr(Me.Text)) = MsgBoxResult.Yes Then
                    ' Save changes
                    SaveChanges()

                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If
            End If

        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' The help file path is set up before Initialize so context help works even when loading data
    ''' fails; the wait cursor is always restored in Finally.
    ''' </summary>
    Private Sub frmMAROverride_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' Enable the context help
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.CO, HelpIntegration.MainExecutableModeEnum.None)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "39100")

        Try
            Initialize()
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Only the subcategory list is refilled here; reloading the grid is left to the subcategory
    ''' handler.
    ''' </summary>
    Private Sub cboEbtCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEbtCategory.SelectedIndexChanged
        Try

            ' When a cat is changed repopulate the subcat's
            ' dropdown subcat
            mSubcats.CatFilter = CStr(cboEbtCategory.SelectedValue)
            mSubcats.Fill(cboEbtSubcategory)

        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Passes True so the quantity filter resets to the first row's quantity for the new
    ''' subcategory.
    ''' </summary>
    Private Sub cboEbtSubcategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEbtSubcategory.SelectedIndexChanged
        Try
            If mControlsInitialized Then
                ShowSelectedMARs(True)
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Unsaved edits belong to the old peer group's dataset, so the user saves or discards them
    ''' before that dataset is replaced. Declining clears mChangesToSave, and the pending edits are
    ''' dropped along with the old dataset.
    ''' </summary>
    Private Sub cboPeerGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPeerGroups.SelectedIndexChanged
        Try
            If mControlsInitialized Then

                If mChangesToSave Then
                    If MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo, CStr(Me.Text)) = MsgBoxResult.Yes Then
                        Me.Cursor = Cursors.WaitCursor
                        SaveChanges()
                    Else
                        mChangesToSave = False
                    End If
                End If
                Me.Cursor = Cursors.WaitCursor
                mMAROverride = New EBTMAROverride(GetMAROverride(CStr(Me.cboPeerGroups.SelectedValue)))
                ShowSelectedMARs(True)


            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try
            ' Saves without closing; the form stays open for more edits.
            SaveChanges()

        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Close runs only after a successful save; a verification failure lands in the Catch and the
    ''' form stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            SaveChanges()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The header checkbox state alone is enough to proceed, but only rows whose own Selected cell
    ''' is checked receive the price. Each of those rows also goes through UpdateDatasetRow, which
    ''' marks the form as having changes.
    ''' </summary>
    Private Sub ApplyMARNewMARPriceToSelectedRowsIfNeeded()
        If AreAnyDGVItemsSelected() = False Then
            Exit Sub
        End If

        ' Take all prices that were set and apply new MAR price value to all items that were selected in the dgv
        Me.dgvMAROverride.ClearSelection()

        For count As Integer = 0 To Me.dgvMAROverride.Rows.Count - 1
            If CBool(Me.dgvMAROverride.Rows(count).Cells("Selected").Value) = True Then
                Me.dgvMAROverride.Rows(count).Cells("CurrentMAR").Value = Me.umeNewMARPrice.Value
                UpdateDatasetRow(count)
            End If
        Next
    End Sub

#End Region

#Region " Verification - CAF "

    ''' <summary>
    ''' Collects broken rules and throws FormVerificationException if there are any, so callers stop
    ''' before saving. Any effective date earlier than exactly 24 hours before now is fatal. The New
    ''' MAR price is checked only when at least one row's checkbox is ticked. An unexpected
    ''' exception is itself recorded as a fatal rule.
    ''' </summary>
    Public Sub Verify()
        mResourceManager = New WIC.Common.ResourceManager
        mBrokenRules.Clear()
        ClearHalo()
        Try
            If uccEffectiveDate.Value < Date.Now.AddDays(-1) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Fatal, "The Effective Date entered must be greater than or equal to today's date.", "", CStr(uccEffectiveDate.Tag))
            End If

            If AreAnyDGVDetailItemsSelected() AndAlso _
                IsInvalidCurrentMARValue(Me.umeNewMARPrice.Text) Then
                ' Error - Invalid MAR Value
                mBrokenRules.Add(Rule.LevelTypeEnum.Fatal, "Invalid MAR Value.", "", CStr(Me.umeNewMARPrice.Tag))
            End If


        Catch exc As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Fatal, exc.Message, "", "")
        Finally
            mResourceManager = Nothing

            If mBrokenRules.Count > 0 Then
                ' Don't place dialog result 'OK' on form when B/R's are present so dialog won't close in appl.run()
                Me.DialogResult = System.Windows.Forms.DialogResult.None
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A DBNull CurrentMAR turns the tolerance check off for this cell; any other value becomes the
    ''' baseline for it.
    ''' </summary>
    Private Sub dgvMAROverride_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMAROverride.CellEnter
        ' Save the value of the selected MAR price in case the user makes a change to the value. This information is used 
        ' in the dgvMAROverride_CellValidating event to check if the value entered is outside the tolerance.
        If Me.dgvMAROverride.CurrentCell.ColumnIndex = Me.dgvMAROverride.Columns("CurrentMAR").Index Then
            mTestSelectedMARValue = Not IsDBNull(Me.dgvMAROverride.CurrentCell.Value)
            If mTestSelectedMARValue Then mSelectedMARValue = CDbl(Me.dgvMAROverride.CurrentCell.Value)
        End If

    End Sub

    ''' <summary>
    ''' The grid reuses editing controls across columns, so the handler is always removed before it
    ''' is added again. This prevents duplicate subscriptions, and controls reused in other columns
    ''' lose the filter.
    ''' </summary>
    Private Sub dgvMAROverride_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvMAROverride.EditingControlShowing
        Try
            'If is going to edit price Then don't allow to enter more than one point. 
            If Me.dgvMAROverride.CurrentCell.ColumnIndex = Me.dgvMAROverride.Columns("CurrentMAR").Index Then
                RemoveHandler e.Control.KeyPress, AddressOf CheckCell
                AddHandler e.Control.KeyPress, AddressOf CheckCell
            Else
                RemoveHandler e.Control.KeyPress, AddressOf CheckCell
            End If

        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' A decimal point is rejected if the text being edited already has one. Any other key is
    ''' rejected unless Utilities.IsNumericCharacter accepts its character code.
    ''' </summary>
    Private Sub CheckCell(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'if is number then return false else handled = true
        If Utilities.IsDotCharacter(AscW(e.KeyChar)) Then
            e.Handled = Me.dgvMAROverride.CurrentCell.EditedFormattedValue.ToString.Contains(".")

        Else

            e.Handled = Not Utilities.IsNumericCharacter(AscW(e.KeyChar))
        End If
    End Sub
    ''' <summary>
    ''' Ticking a Selected checkbox is not a price edit; every other finished cell edit pushes the
    ''' row into the dataset.
    ''' </summary>
    Private Sub dgvMAROverride_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMAROverride.CellEndEdit
        Try

            ' Exit if the Selected column was clicked on
            If e.ColumnIndex = Me.dgvMAROverride.Columns("Selected").Index Then
                Exit Sub
            End If

            UpdateDatasetRow(e.RowIndex)


        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the row's CurrentMAR, treating DBNull as 0, and updates the dataset row matched by
    ''' peer group and UPC. The UPC cell text must parse as a Long or CLng throws. Every call sets
    ''' mChangesToSave, even when the price is unchanged.
    ''' </summary>
    Private Sub UpdateDatasetRow(ByVal nDataViewRow As Integer)
        Dim newMAR As Double
        Dim pg As Integer
        Dim upc As String = String.Empty

        If Not IsDBNull(Me.dgvMAROverride.Rows(nDataViewRow).Cells("CurrentMAR").Value) AndAlso Me.dgvMAROverride.Rows(nDataViewRow).Cells("CurrentMAR").Value <> 0 Then
            newMAR = Convert.ToDouble(Me.dgvMAROverride.Rows(nDataViewRow).Cells("CurrentMAR").Value.ToString.Trim)
        Else
            newMAR = 0
        End If

        pg = Convert.ToInt32(Me.dgvMAROverride.Rows(nDataViewRow).Cells("PeerGroup").Value)
        upc = Me.dgvMAROverride.Rows(nDataViewRow).Cells("UPC").Value.ToString()
        mMAROverride.UpdateMARRow(pg, CLng(upc), newMAR)
        mChangesToSave = True

    End Sub

    ''' <summary>
    ''' Handles grid data errors so the grid does not raise its default error dialog; format errors
    ''' are not reported.
    ''' </summary>
    Private Sub dgvMAROverride_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvMAROverride.DataError
        Try
            ' Changed this from an Error to a Warning since it was holding up processing
            If TypeOf e.Exception.InnerException Is System.FormatException Then
                Dim value As String = CStr(Me.dgvMAROverride.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            End If

        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Cell text is trimmed. CurrentMAR values are converted to Decimal and shown as currency, so "
    ''' 2.5 " is displayed as $2.50 under a US culture. A value that cannot convert is reported
    ''' through HandleException.
    ''' </summary>
    Private Sub dgvMAROverride_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvMAROverride.CellFormatting
        Try
            ' Exit if not a value such as column header click.
            If e.Value Is Nothing Then
                Exit Sub
            End If

            e.Value = e.Value.ToString.Trim

            If e.ColumnIndex = Me.dgvMAROverride.Columns("CurrentMAR").Index Then
                ' convert the any strings to decimals
                e.Value = Convert.ToDecimal(e.Value)
                ' format the sale amount as a dollar amount
                e.CellStyle.Format = "C2"
            End If

        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' For each category the user is asked for a price, which is applied only to that category's
    ''' rows whose CurrentMAR is 0; each category is saved before the next prompt. Cancelling a
    ''' prompt stops the loop, but categories already saved stay saved.
    ''' </summary>
    Private Sub btnSetZeroMARs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim selectedCats As DataTable
        Dim frmMAR As frmMARCategoryPrice
        Dim dblMAR As Double

        ' For each cat in the EBT_CAT table, prompt the user for a new MAR or skip this cat if it already has a MAR
        selectedCats = CType(mCats.Source(), DataView).Table.Copy  ' Make copy because we will be modifying CurrentMAR in mEBTMarOverride
        Try
            For Each row As DataRow In selectedCats.Rows
                ' Prompt the user for a new MAR for this category
                frmMAR = New frmMARCategoryPrice()
                frmMAR.CategoryDescription = row("CatDescription").ToString()
                If frmMAR.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    dblMAR = frmMAR.MAR
                Else
                    ' Don't apply any category MARs
                    Exit Sub
                End If

                ' Apply zero MAR's to any UPCs in this category with zero MAR's
                For Each rowMAR As dsEBTMAROverride.MAROverrideRow In mMAROverride.DataSet.MAROverride.Rows
                    If rowMAR.Cat = row("Cat") AndAlso _
                        rowMAR.CurrentMAR = 0 Then
                        rowMAR.CurrentMAR = dblMAR
                        rowMAR.Flag = "U"
                    End If

                Next
                SaveChanges()
            Next


        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Blank text, a value above 999.99 after removing "$", or text that cannot be parsed counts as
    ''' invalid. For example, "$12.50" is valid and "1000" is invalid.
    ''' </summary>
    Private Function IsInvalidCurrentMARValue(ByVal sTest As String) As Boolean
        Dim bReturn As Boolean = False
        ' Check if value is invalid
        Try
            If Trim(sTest) = "" Then
                bReturn = True
                Exit Try
            End If
            If Convert.ToDouble(sTest.Replace("$", "")) > 999.99 Then
                bReturn = True
                Exit Try
            End If

        Catch exc As Exception
            ' if the value entered is not valid, display a popup.
            mTS.TraceEvent(TraceEventType.Error, 0, "Value:{0} Exc:{1}", sTest, exc.Message)
            bReturn = True
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Acts only on non-blank CurrentMAR cells in real rows. An invalid value cancels validation
    ''' and restores the cell's previous text. A value outside tolerance only warns and does not
    ''' block the edit.
    ''' </summary>
    Private Sub dgvMAROverride_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvMAROverride.CellValidating
        Dim newMAR As Double
        Dim rowIndex As Integer
        Dim diff As Double
        Dim dblToler As Double
        Try
            ' Set the column flag if the CurrentMAR column changes
            rowIndex = e.RowIndex
            If rowIndex > -1 AndAlso _
                Not IsDBNull(Me.dgvMAROverride.Rows(rowIndex).Cells("CurrentMAR").Value) AndAlso _
                    Me.dgvMAROverride.Rows(rowIndex).Cells("CurrentMAR").Value.ToString.Trim.Length > 0 AndAlso _
                e.ColumnIndex = Me.dgvMAROverride.Columns("CurrentMAR").Index Then

                If IsInvalidCurrentMARValue(Me.dgvMAROverride.Rows(rowIndex).Cells("CurrentMAR").EditedFormattedValue.ToString) Then
                    ' Error - Invalid MAR Value
                    MsgBox("Invalid MAR value.", MsgBoxStyle.Information, CStr(Me.Text))
                    e.Cancel = True

                    ' flip back the previous MAR value
                    Me.dgvMAROverride.RefreshEdit()
                    Exit Sub
                Else
                    If mTestSelectedMARValue Then
                        ' Test if the new value changed is within tolerance                
                        dblToler = mTolerance * mSelectedMARValue
                        newMAR = Convert.ToDouble(e.FormattedValue.ToString.Replace("$", ""))
                        diff = System.Math.Abs(newMAR - mSelectedMARValue)
                        If diff > dblToler Then
                            MsgBox("The change you made has exceeded Maximum Percent Tolerance of " & CStr(mTolerance * 100) & "%.", MsgBoxStyle.Information, CStr(Me.Text))
                            ' After a warning, the new value becomes the baseline, so further
                            ' edits in the same cell are measured from it.
                            mSelectedMARValue = newMAR
                        End If
                    End If

                End If
            End If

        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub


    Private Sub dgvMAROverride_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMAROverride.CellContentClick

        Try
            ' Warns only when the whole CurrentMAR column is read-only and the click lands on that
            ' column in a real row.
            If e.RowIndex > -1 And Me.dgvMAROverride.Columns("CurrentMAR").ReadOnly = True And Me.dgvMAROverride.Columns(e.ColumnIndex).Name = "CurrentMAR" Then
                MsgBox(String.Format(ResourceManager.GetString(5109), "modify", "the current MAR"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Override MARs")
            End If

        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    Private Sub btnExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcelExport.Click

        Try
            ' Store the name of the file we export to
            Dim filename As String

            ' An empty grid ends with a message before any file dialog opens.
            If Me.dgvMAROverride.Rows.Count = 0 Then
                MsgBox("This is no Override MAR Prices Data to export", MsgBoxStyle.OkOnly, "No Override MAR Prices Data")
                Exit Sub
            End If

            filename = Utilities.GetExportFilepath("OverrideMARPricesData", "*.xls|*.xls")

            ' An empty path means no file was chosen, so nothing is exported and no message
            ' appears.
            If filename.Length > 0 Then

                Me.Cursor = Cursors.WaitCursor

                ExportMARPriceDataExcelFile(filename)

                Me.Cursor = Cursors.Default
                MsgBox("Override MAR Prices Data file successfully exported to: " & vbCrLf & vbCrLf & filename, MsgBoxStyle.OkOnly, "Override MAR Prices Data Export")
            End If

        Catch exc As Exception
            Me.Cursor = Cursors.Default
            HandleException(exc, Me.Text)
        End Try

    End Sub

    Private Sub dgvMAROverride_CellPainting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvMAROverride.CellPainting
        ' Paint the sort glyph (up/down triangle) in DataGridViews
        ' when the text of column header cells overflows the buffer
        GuiUtils.PaintSortGlyphOnDGVHeader(Me.dgvMAROverride, e)
    End Sub

    ''' <summary>
    ''' Sorting resets only the header checkbox; row checkboxes keep their values.
    ''' </summary>
    Private Sub dgvMAROverride_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMAROverride.Sorted
        ClearDGVSelectedHeaderColumnCheckBox()
    End Sub

    ''' <summary>
    ''' True when the header box is checked, even if no row is checked; otherwise defers to the row
    ''' scan.
    ''' </summary>
    Private Function AreAnyDGVItemsSelected() As Boolean
        If CType(Me.dgvMAROverride.Columns("Selected").HeaderCell, DataGridViewCheckboxHeader).CheckboxHeaderState = True Then
            Return True
        Else
            Return AreAnyDGVDetailItemsSelected()
        End If
    End Function

    ''' <summary>
    ''' Returns True on the first checked row; with no checked rows or no rows, the function's
    ''' default result is False.
    ''' </summary>
    Private Function AreAnyDGVDetailItemsSelected() As Boolean
        For iCount As Integer = 0 To Me.dgvMAROverride.Rows.Count - 1
            If CBool(Me.dgvMAROverride.Rows(iCount).Cells("Selected").Value) = True Then
                Return True
            End If
        Next
    End Function

    Private Sub ClearDGVSelectedHeaderColumnCheckBox()
        Dim oSelectedColumnHeader = CType(Me.dgvMAROverride.Columns("Selected").HeaderCell, WIC.Windows.Common.DataGridViewCheckboxHeader)
        oSelectedColumnHeader.CheckboxHeaderState = False
    End Sub

    ''' <summary>
    ''' The CellContentClick handler is detached while rows are unchecked and re-attached after the
    ''' New MAR price box is updated once.
    ''' </summary>
    Private Sub ClearDGVSelectedAllRowsInGrid()
        ' If at least one DGV item was selected then clear selected column checkboxes
        If AreAnyDGVItemsSelected() Then
            RemoveHandler Me.dgvMAROverride.CellContentClick, AddressOf SetNewMARPriceEnabledDisabledDGVHandler

            For count As Integer = 0 To Me.dgvMAROverride.Rows.Count - 1
                If CBool(Me.dgvMAROverride.Rows(count).Cells("Selected").Value) = True Then
                    Me.dgvMAROverride.Rows(count).Cells("Selected").Value = False
                End If
            Next
            SetNewMARPriceEnabledDisabled()
            AddHandler Me.dgvMAROverride.CellContentClick, AddressOf SetNewMARPriceEnabledDisabledDGVHandler
        End If
    End Sub

    ''' <summary>
    ''' EndEdit commits any pending edit first. A click on the Selected header then copies the
    ''' header checkbox state to every row and updates the New MAR price box once.
    ''' </summary>
    Private Sub dgvMAROverride_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvMAROverride.ColumnHeaderMouseClick
        Try
            Me.dgvMAROverride.EndEdit()

            ' if the checkbox column header is clicked on check or clear all checkboxes
            If e.ColumnIndex = Me.dgvMAROverride.Columns("Selected").Index Then
                RemoveHandler Me.dgvMAROverride.CellContentClick, AddressOf SetNewMARPriceEnabledDisabledDGVHandler
                Dim oSelectedCheckBoxHeader As Boolean = CType(Me.dgvMAROverride.Columns("Selected").HeaderCell, WIC.Windows.Common.DataGridViewCheckboxHeader).CheckboxHeaderState
                For count As Integer = 0 To Me.dgvMAROverride.Rows.Count - 1
                    Me.dgvMAROverride.Rows(count).Cells("Selected").Value = oSelectedCheckBoxHeader
                Next
                SetNewMARPriceEnabledDisabled()
                AddHandler Me.dgvMAROverride.CellContentClick, AddressOf SetNewMARPriceEnabledDisabledDGVHandler
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The New MAR price box is enabled only when at least one row's Selected checkbox is ticked;
    ''' with no rows the result is False.
    ''' </summary>
    Private Function NewMARPriceEnabled() As Boolean
        For iCount As Integer = 0 To Me.dgvMAROverride.Rows.Count - 1
            If CBool(Me.dgvMAROverride.Rows(iCount).Cells("Selected").Value) = True Then
                Return True
            End If
        Next
    End Function



    Private Sub umeQuantity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeQuantityFilter.LostFocus
        Try
            If mControlsInitialized Then
                ' Passing False keeps the quantity the user typed instead of resetting it to the
                ' first row's.
                ShowSelectedMARs(False) ' Don't set the Quantity filter value to the first row's qty value. Do this only when the Subcategory value's change.
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' EndEdit commits the checkbox click before the rows are scanned, so the box's enabled state
    ''' reflects the new tick.
    ''' </summary>
    Private Sub SetNewMARPriceEnabledDisabledDGVHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.ColumnIndex = Me.dgvMAROverride.Columns("Selected").Index Then
            Me.dgvMAROverride.EndEdit()
            SetNewMARPriceEnabledDisabled()
        End If
    End Sub

    ''' <summary>
    ''' Enables the New MAR price box when any row is ticked and clears its text when none is. The
    ''' static counter appears only in the trace output and resets to 0 at Int32.MaxValue, so
    ''' incrementing it never overflows.
    ''' </summary>
    Private Sub SetNewMARPriceEnabledDisabled()
        ' Enable or disable the new MAR price field
        ' and show Selected checkboxes
        Static nTimesRan As Integer

        If nTimesRan >= Int32.MaxValue Then
            nTimesRan = 0
        End If
        nTimesRan += 1

        Me.umeNewMARPrice.Enabled = NewMARPriceEnabled()
        ' Clear the price text if it's disabled
        If Me.umeNewMARPrice.Enabled = False Then
            Me.umeNewMARPrice.Text = ""
        End If

        mTS.TraceInformation("Me.umeNewMARPrice.Enabled:" & CStr(Me.umeNewMARPrice.Enabled) & " (nTimesRan:" & CStr(nTimesRan) & ")")
    End Sub

#End Region

End Class
