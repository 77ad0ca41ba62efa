' Shows the breastfeeding item issuance history for one person, filtered by a date range and by
' item-type checkboxes, and lets the user issue items or return a tracked item from it. On load
' the form sets help, title and default filters, builds the grid's column layout, then calls
' LoadGrid. LoadGrid fetches rows from the inventory service agent, rewrites their display fields,
' sorts them newest first and binds them to the grid. The Return button's enabled state follows
' the selected row. The Issue and Return dialogs are modal, and an OK result from either reloads
' the grid from the service.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms

Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Inventory
Imports WIC.Windows.Common
Imports WIC.ServiceAgents


Public Class frmIssuanceHistory

    ''' <summary>
    ''' Holds the rows bound to the grid; EnableOrDisableReturnPump and btnReturnPump_Click index it
    ''' by the grid's current row number.
    ''' </summary>
    Private mInventoryIssuedListItems As New InventoryIssuedListItems
    Private mStateWicId As String
    Private mName As String
    ''' <summary>
    ''' Picks which identifier LoadGrid sends to the service, whether the Counselor column is added,
    ''' and which id and title the issue dialog and the form use.
    ''' </summary>
    Private mMode As WIC.Inventory.IssuanceTypeEnum
    Private mBrokenRules As New Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mNonWicWomanId As Integer
    ''' <summary>
    ''' Initialise disables the Issue button only when this equals ReadOnlyParticipantFolder.
    ''' </summary>
    Private mParticipantFolderMode As ApplicationModeType = 0
    ''' <summary>
    ''' The "[Name]" placeholder is replaced with FullName at load, but only in WomanCounselor mode;
    ''' other modes use FormTitle1.
    ''' </summary>
    Const FormTitle As String = "Breastfeeding Item Issuance History for [Name]"
    Const FormTitle1 As String = "Breastfeeding Counselor Item Issuance History"
    ''' <summary>
    ''' Default search window: Initialise sets To to today and From to today minus 90 days.
    ''' </summary>
    Const NinetyDays As Integer = 90
    ''' <summary>
    ''' The column names below are mapping names, so each must match a property on
    ''' InventoryIssuedListItem or that column shows no data.
    ''' </summary>
    Const DateIssuedColumn As String = "IssuedDate"
    Const DateIssuedColumnHeaderText As String = "Date Issued"
    Const DateIssuedColumnWidth As Integer = 80
    Const CounselorNameColumn As String = "CounselorName"
    Const CounselorNameHeaderText As String = "Counselor"
    Const CounselorNameColumnWidth As Integer = 150
    Const ItemColumn As String = "ProductName"
    Const ItemColumnHeaderText As String = "Item"
    Const ItemColumnWidth As Integer = 300
    Const QuantityColumn As String = "Quantity"
    Const QuantityColumnHeaderText As String = "Quantity"
    Const QuantityColumnWidth As Integer = 80
    Const IDColumn As String = "SerialNumber"
    Const IDColumnHeaderText As String = "ID"
    Const IDColumnWidth As Integer = 80
    Const DateReturnedColumn As String = "ReturnedDateString"
    Const DateReturnedColumnHeaderText As String = "Date Returned"
    Const DateReturnedColumnWidth As Integer = 100
    Const FirstItem As Integer = 0
    ''' <summary>
    ''' Item-type codes that LoadGrid joins with Seperator into one filter string, for example pumps
    ''' and supplies checked gives "P,S".
    ''' </summary>
    Const BreastFeedingPumps As String = "P"
    Const BreastFeedingKits As String = "K"
    Const BreastFeedingSupplies As String = "S"
    Const Seperator As String = ","
    ''' <summary>
    ''' Shown for an untracked item that has no return date, and for an item with an empty serial
    ''' number.
    ''' </summary>
    Const NotApplicable As String = "N/A"
    ''' <summary>
    ''' Used as the grid's issued-date format and by LoadGrid to build ReturnedDateString and to
    ''' reparse IssuedDate.
    ''' </summary>
    Const ValidDateFormat As String = "MM/dd/yyyy"


    ''' <summary>
    ''' Sent to the service and passed to the issue dialog in every mode except NonWicIssuance.
    ''' </summary>
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property FullName() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    Public Property Mode() As WIC.Inventory.IssuanceTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal value As WIC.Inventory.IssuanceTypeEnum)
            mMode = value
        End Set
    End Property

    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            ' Load sets this to a topic id and switches the navigator to TopicId, so the keyword
            ' is read as a topic number.
            Me.HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The namespace is resolved relative to the application's base directory.
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & Value
        End Set
    End Property

    ' Non Wic Woman Id

    Public Property NonWicWomanId() As Integer
        Get
            Return mNonWicWomanId
        End Get
        Set(ByVal value As Integer)
            mNonWicWomanId = value
        End Set
    End Property

    Public Property ApplicationMode() As ApplicationModeType
        Get
            Return mParticipantFolderMode
        End Get
        Set(ByVal value As ApplicationModeType)
            mParticipantFolderMode = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the grid's only table style; Load calls it once, after Initialise and before the
    ''' first LoadGrid.
    ''' </summary>
    Private Sub SetDataGridTableStyle()
        Dim TextColumnTableStyle As New DataGridTableStyle

        TextColumnTableStyle.RowHeadersVisible = False
        ' Must match the bound collection's type name, or the DataGrid ignores this style and
        ' shows default columns.
        TextColumnTableStyle.MappingName = "InventoryIssuedListItems"

        'Adding Date Issued column
        GuiUtils.AddColumnToTableStyle(TextColumnTableStyle, DateIssuedColumn, _
       DateIssuedColumnHeaderText, DateIssuedColumnWidth, ValidDateFormat, HorizontalAlignment.Left, False)

        'Adding Counselor Name column
        If Me.Mode = 0 Then
            GuiUtils.AddColumnToTableStyle(TextColumnTableStyle, CounselorNameColumn, _
         CounselorNameHeaderText, CounselorNameColumnWidth, String.Empty, HorizontalAlignment.Left, False)
        End If

        'Adding Product Name Column
        GuiUtils.AddColumnToTableStyle(TextColumnTableStyle, ItemColumn, _
        ItemColumnHeaderText, ItemColumnWidth, String.Empty, HorizontalAlignment.Left, False)

        'Adding Quantity Column
        GuiUtils.AddColumnToTableStyle(TextColumnTableStyle, QuantityColumn, _
        QuantityColumnHeaderText, QuantityColumnWidth, String.Empty, HorizontalAlignment.Left, False)

        'Adding Serial Number column
        GuiUtils.AddColumnToTableStyle(TextColumnTableStyle, IDColumn, _
        IDColumnHeaderText, IDColumnWidth, String.Empty, HorizontalAlignment.Left, False)

        'Adding Returned Date Column
        GuiUtils.AddColumnToTableStyle(TextColumnTableStyle, DateReturnedColumn, _
        DateReturnedColumnHeaderText, DateReturnedColumnWidth, String.Empty, HorizontalAlignment.Left, False)

        dgIssuanceHistory.TableStyles.Add(TextColumnTableStyle)

        'Allow Sorting
        dgIssuanceHistory.AllowSorting = True
    End Sub
    'Bind datagrid with Inventory Items returned by InventoryService
    Private Sub LoadGrid()
        ' NumberofCodes only decides whether a separator goes before the next code; all three
        ' boxes checked gives "P,K,S", none checked gives an empty string.
        Dim CodeSelected As String = String.Empty
        Dim NumberofCodes As Integer = 0

        If (chkBreastpumps.Checked) Then
            CodeSelected = BreastFeedingPumps
            NumberofCodes += 1
        End If

        If (chkBreastKits.Checked) Then
            If NumberofCodes > 0 Then
                CodeSelected += Seperator
            End If
            NumberofCodes += 1
            CodeSelected += BreastFeedingKits
        End If

        If (chkBreastfeedingSupplies.Checked) Then
            If NumberofCodes > 0 Then
                CodeSelected += Seperator
            End If
            NumberofCodes += 1
            CodeSelected += BreastFeedingSupplies
        End If


        ' If Mode matches none of these three values, no call is made and the previously loaded
        ' list is shown again.
        If mMode = WIC.Inventory.IssuanceTypeEnum.WomanCounselor Or _
       mMode = WIC.Inventory.IssuanceTypeEnum.WomanBreastPumpIssuance Then
            mInventoryIssuedListItems = WIC.ServiceAgents.Instance.InventoryServicesAgent().GetIssuanceHistory( _
                                        CType(Me.uccFrom.Value, Date), CType(Me.uccTo.Value, Date), _
                                        CodeSelected, Mode, StateWicId)
        ElseIf mMode = WIC.Inventory.IssuanceTypeEnum.NonWicIssuance Then
            mInventoryIssuedListItems = WIC.ServiceAgents.Instance.InventoryServicesAgent().GetIssuanceHistory( _
                                        CType(Me.uccFrom.Value, Date), CType(Me.uccTo.Value, Date), _
                                        CodeSelected, Mode, CStr(mNonWicWomanId))
        End If

        ' Rewrites display fields per row: an untracked unreturned item shows N/A, a tracked item
        ' starts blank, and any item with a return date then shows it in MM/dd/yyyy.
        If mInventoryIssuedListItems.Count > 0 Then
            For Each InventoryIssuedListItem As InventoryIssuedListItem In mInventoryIssuedListItems
                If InventoryIssuedListItem.IsTracked = False Then
                    If InventoryIssuedListItem.ReturnedDate = CType(Nothing, Date) Then
                        InventoryIssuedListItem.ReturnedDateString = NotApplicable
                    End If
                Else
                    InventoryIssuedListItem.ReturnedDateString = String.Empty
                End If

                ' Empty serial numbers become N/A, so the ID column never appears blank.
                If InventoryIssuedListItem.SerialNumber = String.Empty Then
                    InventoryIssuedListItem.SerialNumber = NotApplicable
                End If

                If InventoryIssuedListItem.ReturnedDate <> CType(Nothing, Date) Then
                    InventoryIssuedListItem.ReturnedDateString = Format(InventoryIssuedListItem.ReturnedDate, ValidDateFormat)
                End If

                If InventoryIssuedListItem.IssuedDate <> CType(Nothing, Date) Then
                    ' Formatting to a date-only string and parsing it back drops any time of day
                    ' from IssuedDate.
                    InventoryIssuedListItem.IssuedDate = CType(Format(InventoryIssuedListItem.IssuedDate, ValidDateFormat), Date)
                End If

            Next

            'Sort based on date issued column
            mInventoryIssuedListItems.Sort(DateIssuedColumn, DRALENIA.BPDS.DataAccess.SortDirection.Descending)

            'Load the grid with rows returned
            dgIssuanceHistory.DataSource = Nothing
            ' Clearing the source and refreshing before rebinding makes the grid rebuild from the
            ' new collection rather than keep the old rows.
            dgIssuanceHistory.Refresh()
            dgIssuanceHistory.DataSource = mInventoryIssuedListItems

            'Set Selected Row to be the first
            dgIssuanceHistory.Select(FirstItem)

        Else
            dgIssuanceHistory.DataSource = Nothing
            dgIssuanceHistory.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Resets the filters to their defaults and empties the grid without querying, so after Clear
    ''' the grid stays empty until the next Search; mInventoryIssuedListItems keeps its old rows.
    ''' </summary>
    Private Sub Initialise()
        Me.uccTo.Value = Date.Today
        Me.uccFrom.Value = Date.Today.AddDays(-NinetyDays)
        dgIssuanceHistory.DataSource = Nothing
        chkBreastfeedingSupplies.Checked = False
        chkBreastpumps.Checked = True
        chkBreastKits.Checked = False
        If mParticipantFolderMode = ApplicationModeType.ReadOnlyParticipantFolder Then
            btnIssueItems.Enabled = False
        End If
    End Sub
    'Returns Pump should be allowed only to selected rows
    Private Sub EnableOrDisableReturnPump()
        ' Does nothing when the button is hidden, which is the case in both read-only modes.
        If btnReturnPump.Visible = True Then
            Dim Cell As DataGridCell
            Cell = dgIssuanceHistory.CurrentCell
            ' For a negative row number the button keeps whatever state it had.
            If Cell.RowNumber >= 0 Then
                ' Enabled only for a tracked item with no return date, that is, one that is still
                ' out and can be returned.
                If mInventoryIssuedListItems.Item(dgIssuanceHistory.CurrentCell.RowNumber).IsTracked = True Then
                    If mInventoryIssuedListItems.Item(dgIssuanceHistory.CurrentCell.RowNumber).ReturnedDate = CType(Nothing, Date) Then
                        btnReturnPump.Enabled = True
                    Else
                        btnReturnPump.Enabled = False
                    End If
                Else
                    btnReturnPump.Enabled = False
                End If
            End If

        End If
    End Sub

    'Verifies mandatory fields
    Private Sub Verify()
        ' Only the first missing input is reported, checked in the order From date, To date, item
        ' type; the rule is tied to that control's Tag.
        mBrokenRules.Clear()
        ClearHalo()
        If uccFrom.Value Is DBNull.Value Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Invalid, mResourceManager.GetString(ResourceId.RequiredField), String.Empty, CType(uccFrom.Tag(), String)))
        ElseIf uccTo.Value Is DBNull.Value Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Invalid, mResourceManager.GetString(ResourceId.RequiredField), String.Empty, CType(uccTo.Tag(), String)))
        ElseIf chkBreastfeedingSupplies.Checked = False And chkBreastKits.Checked = False And chkBreastpumps.Checked = False Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Invalid, mResourceManager.GetString(ResourceId.RequiredField), String.Empty, CType(grpItemType.Tag(), String)))
        End If

        If mBrokenRules.Count > 0 Then
            ' The exception reaches the caller's handler, so btnSearch_Click skips LoadGrid when
            ' any input is missing.
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub
    Private Sub frmIssuanceHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = mResourceManager.GetIcon(ResourceId.Icon_Breastfeeding)
            Me.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Executable_WIC_Windows_Breastfeeding, HelpIntegration.MainExecutableModeEnum.Normal)
            Me.HelpProvider = "33600"
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            btnReturnPump.Enabled = False
            ' Gives the grid its own binding context, so its current row is tracked apart from the
            ' form's other bindings.
            Me.dgIssuanceHistory.BindingContext = New System.Windows.Forms.BindingContext
            chkBreastpumps.Checked = True
            'Select the proper text for the Title bar based on the mode
            If Me.Mode = WIC.Inventory.IssuanceTypeEnum.WomanCounselor Then
                MyBase.Text = FormTitle.Replace("[Name]", Me.FullName)
            Else
                MyBase.Text = FormTitle1
            End If

            ' Must run before LoadGrid, which reads the date controls and checkboxes that
            ' Initialise fills.
            Initialise()
            SetDataGridTableStyle()
            LoadGrid()

            If mInventoryIssuedListItems.Count > 0 Then
                dgIssuanceHistory.Select(FirstItem)
                EnableOrDisableReturnPump()
            End If

            ' Hides both action buttons in either read-only mode.
            If (WIC.Common.Utilities.ApplicationMode = ApplicationModeType.ReadOnlyClinic) Or _
             (WIC.Common.Utilities.ApplicationMode = ApplicationModeType.ReadOnlyParticipantFolder) Then
                btnIssueItems.Visible = False
                btnReturnPump.Visible = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Verify throws on missing input, so a search with no item type or date never calls
            ' the service.
            Verify()
            LoadGrid()

            ' An empty result disables Return directly, because EnableOrDisableReturnPump would
            ' leave its earlier state unchanged.
            If mInventoryIssuedListItems.Count = 0 Then
                btnReturnPump.Enabled = False
                MsgBox(mResourceManager.GetString(ResourceId.NoItemsExist), MsgBoxStyle.Information, Me.Text)
            Else
                EnableOrDisableReturnPump()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            Initialise()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnIssueItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIssueItems.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim IssueForm As New frmIssuance
            ' The dialog gets the same identifier LoadGrid uses for this mode, and a reload on OK
            ' shows the new issuance.
            If mMode = WIC.Inventory.IssuanceTypeEnum.NonWicIssuance Then
                IssueForm.NonWicWomanId = mNonWicWomanId
            Else
                IssueForm.StateWicId = StateWicId
            End If

            IssueForm.FullName = FullName
            IssueForm.Mode = Mode

            If IssueForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                LoadGrid()
            End If
            ' The dialog is disposed here after ShowDialog returns, whatever its result.
            IssueForm.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnReturnPump_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturnPump.Click

        Try
            If (dgIssuanceHistory.CurrentCell.RowNumber >= 0) Then

                Dim returnItemForm As New frmReturnItem
                Dim Selection As Integer = dgIssuanceHistory.CurrentCell.RowNumber

                ' The selected item is handed to the dialog, which returns it through the same
                ' property on OK.
                returnItemForm.InventoryIssuedListItem = mInventoryIssuedListItems.Item(Selection)

                If returnItemForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' The edited item is written back, but LoadGrid then fetches the list again
                    ' from the service and replaces it.
                    mInventoryIssuedListItems.Item(Selection) = returnItemForm.InventoryIssuedListItem
                    LoadGrid()
                End If
                returnItemForm.Dispose()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the Return button in step with the selected row as the user moves through the grid.
    ''' </summary>
    Private Sub dgIssuanceHistory_SelectionChanged() Handles dgIssuanceHistory.SelectionChanged
        Try
            EnableOrDisableReturnPump()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
End Class
