' Lets a user look up food item redemptions for the current staff member's agency or clinic and
' show them in a read-only grid, optionally narrowed to one State WIC ID and a date range. The
' Search button turns the form inputs into the filter fields and starts the bwSearch background
' worker, whose DoWork calls Search to fetch the items through the food instrument service agent.
' When the worker completes on the UI thread, LoadData copies each returned item into the typed
' data set table and binds the grid to it, and FormatGrid hides and labels the columns. The filter
' fields and mRedemptions are shared by the button handler, the worker and the completion handler,
' so a new search is refused while one is still running.
Imports WIC.ServiceAgents
Imports WIC.FoodInstruments
Imports WIC.Common.HelpIntegration
Imports WIC.Common
Imports WIC.Shared.Security


Public Class frmEBTViewServiceSiteRedemptions
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "private members"
    ''' <summary>
    ''' Typed data set whose Redemption table becomes the grid's data source. It is created in
    ''' InitializeInterface, so the form must have loaded before any search, reset or close touches
    ''' it.
    ''' </summary>
    Private dsRedemptionItems As dsServiceSiteRedemptions
    Private mStateWicId As String = String.Empty
    Private mAgencyId As String = String.Empty
    Private mServiceSiteId As String = String.Empty
    ''' <summary>
    ''' Filter fields read by Search on the worker thread. btnSearch_Click rewrites all five before
    ''' each run, so these initial values are replaced before the first search.
    ''' </summary>
    Private mBeginDate As DateTime = DateTime.MinValue
    Private mEndDate As DateTime = DateTime.Now
    ''' <summary>
    ''' Result of the last service call. Search replaces the instance, and the completion handler
    ''' and LoadData both check its Count to decide whether anything is shown.
    ''' </summary>
    Private mRedemptions As ServiceSiteRedemptionItems
#End Region


#Region "private functions"
    ''' <summary>
    ''' Called once from the Load handler. It makes the grid read-only with single full-row
    ''' selection, defaults the scope to the clinic option and enables cancellation for the worker.
    ''' It also creates the containers that Search clears and LoadData fills. Any exception goes to
    ''' HandleException with the form caption.
    ''' </summary>
    Private Sub InitializeInterface()
        Try
            With dgvRedemptions
                .RowHeadersVisible = False
                .ColumnHeadersVisible = True
                .MultiSelect = False
                .ShowCellToolTips = False
                .ReadOnly = True
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
            End With

            radServiceSite.Checked = True
            bwSearch.WorkerSupportsCancellation = True

            ' Initialize redemption data set
            dsRedemptionItems = New dsServiceSiteRedemptions
            mRedemptions = New ServiceSiteRedemptionItems

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after each bind in LoadData, because setting DataSource regenerates the columns from
    ''' the Redemption table. Columns are looked up by name, so a column missing from the table
    ''' throws here, and the remaining columns are left unformatted after HandleException reports
    ''' it.
    ''' </summary>
    Private Sub FormatGrid()
        Try
            With dgvRedemptions
                .Columns("Id").Visible = False
                .Columns("HouseholdId").Visible = False
                .Columns("FoodInstrumentId").Visible = False
                .Columns("FoodInstrumentSetId").Visible = False
                .Columns("TransactionTypeId").Visible = False
                .Columns("Note").Visible = False

                .Columns("StateWicId").HeaderText = "State WIC ID"
                .Columns("RecipientFirstName").HeaderText = "First Name"
                .Columns("RecipientMiddleInitial").HeaderText = "MI"
                .Columns("RecipientLastName").HeaderText = "Last Name"
                .Columns("FoodItemCategoryCode").HeaderText = "Category"
                .Columns("FoodItemSubcategoryCode").HeaderText = "Subcategory"
                .Columns("FoodItemCategoryName").HeaderText = "Category Name"
                .Columns("FoodItemSubcategoryName").HeaderText = "Subcategory Name"
                .Columns("FoodItemId").HeaderText = "Food Item ID"
                .Columns("FoodItemDescription").HeaderText = "Food Item Description"
                .Columns("Upc").HeaderText = "UPC"
                .Columns("UpcPackageSizeUnits").HeaderText = "Pkg. Size"
                .Columns("Quantity").HeaderText = "Qty. Redeemed"
                .Columns("ClaimAmount").HeaderText = "Claim $"
                .Columns("PaidAmount").HeaderText = "Paid $"
                .Columns("AgencyName").HeaderText = "Agency"
                .Columns("ServiceSiteName").HeaderText = "Clinic"
                .Columns("CreateUser").HeaderText = "Issuer"
                .Columns("CreateDate").HeaderText = "Issued"

                ' Width is only the starting size. MinimumWidth limits how narrow the user can
                ' drag each column.
                .Columns("StateWicId").Width = 95
                .Columns("StateWicId").MinimumWidth = 70

                .Columns("RecipientFirstName").Width = 120
                .Columns("RecipientFirstName").MinimumWidth = 70

                .Columns("RecipientMiddleInitial").Width = 50
                .Columns("RecipientMiddleInitial").MinimumWidth = 40

                .Columns("RecipientLastName").Width = 200
                .Columns("RecipientLastName").MinimumWidth = 70

                .Columns("FoodItemCategoryCode").Width = 60
                .Columns("FoodItemCategoryCode").MinimumWidth = 50

                .Columns("FoodItemCategoryName").Width = 110
                .Columns("FoodItemCategoryName").MinimumWidth = 70

                .Columns("FoodItemSubcategoryCode").Width = 75
                .Columns("FoodItemSubcategoryCode").MinimumWidth = 50

                .Columns("FoodItemSubcategoryName").Width = 270
                .Columns("FoodItemSubcategoryName").MinimumWidth = 70

                .Columns("FoodItemId").Width = 95
                .Columns("FoodItemId").MinimumWidth = 70

                .Columns("FoodItemDescription").Width = 300
                .Columns("FoodItemDescription").MinimumWidth = 70

                .Columns("Upc").Width = 100
                .Columns("Upc").MinimumWidth = 70

                .Columns("UpcPackageSizeUnits").Width = 80
                .Columns("UpcPackageSizeUnits").MinimumWidth = 70

                .Columns("Quantity").Width = 80
                .Columns("Quantity").MinimumWidth = 70

                .Columns("ClaimAmount").Width = 80
                .Columns("ClaimAmount").MinimumWidth = 70

                .Columns("PaidAmount").Width = 80
                .Columns("PaidAmount").MinimumWidth = 70

                .Columns("AgencyName").Width = 220
                .Columns("AgencyName").MinimumWidth = 70

                .Columns("ServiceSiteName").Width = 120
                .Columns("ServiceSiteName").MinimumWidth = 70

                .Columns("CreateUser").Width = 100
                .Columns("CreateUser").MinimumWidth = 70

                .Columns("CreateDate").Width = 160
                .Columns("CreateDate").MinimumWidth = 70
            End With
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It empties the data set table and the previous result list, then
    ''' replaces mRedemptions with the service result. The first two arguments are always an empty
    ''' string and 0. The rest are the filter fields set in btnSearch_Click, and an ID that was not
    ''' chosen is passed as an empty string.
    ''' </summary>
    Private Sub Search()
        Try
            'Clear datasets
            dsRedemptionItems.Clear()
            mRedemptions.Clear()
            mRedemptions = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetServiceSiteRedemptions(String.Empty, 0, mStateWicId, mAgencyId, mServiceSiteId, mBeginDate, mEndDate)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Called from the completion handler on the UI thread, and it does nothing for an empty list.
    ''' Each item becomes one Redemption row, with every value stored as a string. Before rebinding,
    ''' the grid is unbound and given a new BindingContext, so it starts with no currency managers
    ''' from the earlier binding. FormatGrid then reapplies the column layout.
    ''' </summary>
    Private Sub LoadData()
        Dim row As dsServiceSiteRedemptions.RedemptionRow
        Dim redemption As ServiceSiteRedemptionItem
        Try
            If mRedemptions.Count > 0 Then
                For Each redemption In mRedemptions
                    row = dsRedemptionItems.Redemption.NewRedemptionRow()
                    With row
                        .Id = redemption.Id
                        ' IIf evaluates both branches and returns Object, so CStr converts the
                        ' result back to String. For example, a Nothing StateWicId is stored as
                        ' "".
                        .StateWicId = CStr(IIf(String.IsNullOrEmpty(redemption.StateWicId), "", redemption.StateWicId))
                        .RecipientFirstName = CStr(IIf(String.IsNullOrEmpty(redemption.RecipientFirstName), "", redemption.RecipientFirstName))
                        .RecipientMiddleInitial = CStr(IIf(String.IsNullOrEmpty(redemption.RecipientMiddleInitial), "", redemption.RecipientMiddleInitial))
                        .RecipientLastName = CStr(IIf(String.IsNullOrEmpty(redemption.RecipientLastName), "", redemption.RecipientLastName))
                        .FoodItemCategoryCode = CStr(IIf(String.IsNullOrEmpty(redemption.FoodItemCategory), "", redemption.FoodItemCategory))
                        .FoodItemCategoryName = CStr(IIf(String.IsNullOrEmpty(redemption.FoodItemCategoryName), "", redemption.FoodItemCategoryName))
                        .FoodItemSubcategoryCode = CStr(IIf(String.IsNullOrEmpty(redemption.FoodItemSubcategory), "", redemption.FoodItemSubcategory))
                        .FoodItemSubcategoryName = CStr(IIf(String.IsNullOrEmpty(redemption.FoodItemSubcategoryName), "", redemption.FoodItemSubcategoryName))
                        .FoodItemId = CStr(IIf(String.IsNullOrEmpty(CStr(redemption.FoodItemId)), "", redemption.FoodItemId))
                        .FoodItemDescription = CStr(IIf(String.IsNullOrEmpty(redemption.FoodItemDescription), "", redemption.FoodItemDescription))
                        .Upc = CStr(IIf(String.IsNullOrEmpty(redemption.Upc), "", redemption.Upc))
                        ' Numeric and date values go through CStr, which formats with the current
                        ' culture. For example, a ClaimAmount of 12.5 becomes "12.5" under an
                        ' en-US culture.
                        .UpcPackageSizeUnits = CStr(redemption.UpcPackageSizeUnits)
                        .Quantity = CStr(redemption.Quantity)
                        .ClaimAmount = CStr(redemption.ClaimAmount)
                        .PaidAmount = CStr(redemption.PaidAmount)
                        .AgencyName = CStr(IIf(String.IsNullOrEmpty(redemption.AgencyName), "", redemption.AgencyName))
                        .ServiceSiteName = CStr(IIf(String.IsNullOrEmpty(redemption.ServiceSiteName), "", redemption.ServiceSiteName))
                        .CreateUser = CStr(IIf(String.IsNullOrEmpty(redemption.CreateUser), "", redemption.CreateUser))
                        .CreateDate = CStr(redemption.CreateDate)
                    End With
                    dsRedemptionItems.Redemption.AddRedemptionRow(row)
                Next

                ' The count is read from the table, so it equals the number of items added in this
                ' pass, because Search emptied the table first.
                tslblResultCount.Text = "Search returned " & dsRedemptionItems.Redemption.Rows.Count & " results."
                dgvRedemptions.DataBindings.Clear()
                dgvRedemptions.DataSource = Nothing
                dgvRedemptions.BindingContext = New BindingContext
                dgvRedemptions.DataSource = dsRedemptionItems.Redemption
                FormatGrid()

                dgvRedemptions.Refresh()
            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        End Try
    End Sub

#End Region


#Region " Form event handling "

    ''' <summary>
    ''' Chooses the help file path from the application mode and ties F1 help for the whole form to
    ''' a fixed topic ID. It then sets the icon and prepares the grid and worker. If the mode
    ''' matches none of the three branches, HelpNamespace is left unchanged. The wait cursor is
    ''' restored in Finally whether or not setup fails.
    ''' </summary>
    Private Sub frmViewClinicRedemptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim resources As New WIC.Common.ResourceManager

            Me.Cursor = Cursors.WaitCursor

            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.BDReporting Then
                HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.BreastfeedingManagerCore, WIC.Common.HelpIntegration.MainExecutableModeEnum.BDReporting)
            ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.WICReporting Then
                HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.BreastfeedingManagerCore, WIC.Common.HelpIntegration.MainExecutableModeEnum.WICReporting)
            ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.WIC Then
                HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.BreastfeedingManagerCore, WIC.Common.HelpIntegration.MainExecutableModeEnum.WIC)
            End If

            'NOTE: the help value for these controls needs to be set for every form
            'even though it is not set in the designer.
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "501000")

            Me.Icon = resources.GetIcon(4001D)

            InitializeInterface()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally

            Me.Cursor = System.Windows.Forms.Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Disposes the data set and resets the filter fields before closing. Assigning Nothing makes
    ''' the Date fields DateTime.MinValue and the String fields Nothing.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        dsRedemptionItems.Dispose()
        mStateWicId = Nothing
        mAgencyId = Nothing
        mServiceSiteId = Nothing
        mBeginDate = Nothing
        mEndDate = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the filter and starts the background search. The two dates are compared only when
    ''' both controls hold a date. If either is blank, the range check is skipped: a blank start
    ''' falls back to DateTime.MinValue, and a blank end to the start of tomorrow.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            ' Validate date fields
            If Not (IsDBNull(uccStartDate.Value)) AndAlso IsDate(uccStartDate.Value) AndAlso Not (IsDBNull(uccEndDate.Value)) AndAlso IsDate(uccEndDate.Value) Then
                If uccEndDate.Value < uccStartDate.Value Then
                    MsgBox("The ""To"" date must be greater than or equal to the ""From"" date.", MsgBoxStyle.OkOnly, "Date Value Error")
                    Exit Sub
                End If
            End If

            mStateWicId = String.Empty
            mAgencyId = String.Empty
            mServiceSiteId = String.Empty
            mBeginDate = DateTime.MinValue
            ' The default upper bound is midnight at the start of tomorrow, so today's redemptions
            ' are included when no end date is given. For example, if today is the 10th, the bound
            ' is midnight of the 11th.
            mEndDate = DateTime.Today.AddDays(1)

            ' Select Case True runs the first branch whose Checked value is True. If neither
            ' radAgency nor radServiceSite is checked, both IDs stay empty.
            Select Case True
                Case radAgency.Checked ' user may not be agency so set the agencyId with the current staff's agencyId
                    mAgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
                Case radServiceSite.Checked ' user may not be at this servicesite so set the serviceSiteId with the current staff's serviceSiteId
                    mAgencyId = ApplicationManager.CurrentStaffMember.Location.AgencyId
                    mServiceSiteId = ApplicationManager.CurrentStaffMember.Location.ClinicId
            End Select

            If Not (String.IsNullOrEmpty(txtStateWicId.Text)) Then
                ' A short ID is left-padded with zeros to eight characters and written back to the
                ' textbox, so the user sees the value that was searched. For example, "1234"
                ' becomes "00001234". Longer input is passed on unchanged.
                If txtStateWicId.Text.Length < 8 Then txtStateWicId.Text = txtStateWicId.Text.PadLeft(8, "0"c)
                mStateWicId = txtStateWicId.Text
            End If

            'Get Start and End Dates
            If Not (IsDBNull(uccStartDate.Value)) AndAlso IsDate(uccStartDate.Value) Then
                mBeginDate = CDate(uccStartDate.Value)
            End If

            If Not (IsDBNull(uccEndDate.Value)) AndAlso IsDate(uccEndDate.Value) Then
                mEndDate = CDate(uccEndDate.Value)
                ' Adding one day allows search to include redemptions created on the same day as the end date.
                mEndDate = mEndDate.AddDays(1)
            End If

            ' RunWorkerAsync throws while the worker is still busy, so a second search is refused
            ' here with a message.
            If bwSearch.IsBusy Then
                MsgBox("A search is currently running. Please wait for the current search to finish.", MsgBoxStyle.OkOnly, "Search in Progess")
            Else ' execute the search
                ' The grid is detached from the table before the worker starts, because Search
                ' clears that table on the worker thread.
                dgvRedemptions.DataBindings.Clear()
                dgvRedemptions.DataSource = Nothing
                bwSearch.RunWorkerAsync()
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the inputs to their defaults and empties the table. CancelAsync only sets
    ''' CancellationPending and does not interrupt the running service call. The completion handler
    ''' then reports the search as cancelled and does not load the results.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        radServiceSite.Checked = True
        txtStateWicId.Text = String.Empty
        mAgencyId = String.Empty
        mServiceSiteId = String.Empty
        ' Assigning an empty string clears the date controls. The next search then treats them as
        ' no date, because the IsDBNull and IsDate checks do not accept the value.
        uccStartDate.Value = ""
        uccEndDate.Value = ""
        dsRedemptionItems.Clear()
        tslblResultCount.Text = String.Empty

        If bwSearch.IsBusy Then
            bwSearch.CancelAsync()
        End If
    End Sub

    ''' <summary>
    ''' Handling DataError with an empty body keeps the grid from showing its default error dialog
    ''' when a cell value cannot be formatted or parsed.
    ''' </summary>
    Private Sub dgvRedemptions_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvRedemptions.DataError
        'eat exceptions
    End Sub

    ''' <summary>
    ''' Ctrl+C copies only the current cell's text, not the whole row. The True argument keeps the
    ''' data on the clipboard after the application exits.
    ''' </summary>
    Private Sub dgvRedemptions_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvRedemptions.KeyDown
        If e.KeyCode = Keys.C AndAlso e.Modifiers = Keys.Control Then
            If Not (dgvRedemptions.CurrentCell Is Nothing) Then
                Clipboard.SetDataObject(CStr(dgvRedemptions.CurrentCell.Value.ToString), True)
            End If
        End If
    End Sub

#Region "background worker"

    ''' <summary>
    ''' Runs on a thread-pool thread. Cancellation is checked only once, after Search returns.
    ''' Setting e.Cancel then sends RunWorkerCompleted down the cancelled branch even though the
    ''' results were already fetched.
    ''' </summary>
    Private Sub bwSearch_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwSearch.DoWork
        Try
            Search()
            If bwSearch.CancellationPending Then e.Cancel = True
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Raised on the UI thread after DoWork finishes, which is why the grid and label are updated
    ''' here rather than in DoWork. An empty result list sets the status label and shows a message
    ''' instead of calling LoadData. LoadData's own Count check would otherwise leave the label
    ''' unchanged.
    ''' </summary>
    Private Sub bwSearch_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwSearch.RunWorkerCompleted
        If e.Cancelled Then
            MsgBox("The search was cancelled", MsgBoxStyle.OkOnly, "Search Cancelled")
        Else
            If mRedemptions.Count > 0 Then
                LoadData()
            Else
                tslblResultCount.Text = "Search returned 0 results."
                MsgBox("No Results Found", MsgBoxStyle.OkOnly, "Search Results")
            End If
        End If
    End Sub

#End Region

#End Region

End Class
