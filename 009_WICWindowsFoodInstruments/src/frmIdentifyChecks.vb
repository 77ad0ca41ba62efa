' Lets staff pick a household's paper benefits to void, report lost or stolen, or reprint for a
' custody change, then hands the ticked ones to a confirmation dialog. Mode and HouseholdId must
' be set before the form loads, because Load uses both to label the screen and fetch the benefits;
' the constructor defaults Mode to Void. GetFoodInstruments fills mFiListItems, and the checks
' grid binds to it. Row clicks toggle the tick in column 0 and show that benefit's items in the
' lower grid. On OK, Verify gathers every error into one exception, so the confirmation dialog
' opens only when the input passes.
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Participant
Imports WIC.Shared.Security
Imports WIC.ServiceAgents

Partial Public Class frmIdentifyChecks

#Region " ctor "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Void is the default, so a caller that never sets Mode gets the void screen.
        Me.Mode = ModeEnum.Void
        'Add any initialization after the InitializeComponent() call.
    End Sub
#End Region

#Region " ModeEnum "
    Public Enum ModeEnum
        Void
        LostStolen
        CustodyChange
        ''' <summary>
        ''' These two are aliases with the same values as LostStolen and CustodyChange, so a
        ''' comparison against either name matches the same mode.
        ''' </summary>
        MarkLostStolen = LostStolen
        ReprintCustodyChange = CustodyChange
    End Enum
#End Region

#Region " Member Variables "
    Private mMode As ModeEnum
    ''' <summary>
    ''' Holds the filtered benefits the checks grid is bound to; grid row n is read as mFiListItems
    ''' item n throughout the form.
    ''' </summary>
    Private mFiListItems As FoodInstrumentListItems
    Private mFiiItems As FoodInstrumentItems
    Private mHouseholdId As String
    ''' <summary>
    ''' Used by Verify for its resource-based message; Load creates its own local manager for the
    ''' icon.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager
#End Region

#Region " Public Properties "
    Public Property Mode() As ModeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As ModeEnum)
            mMode = Value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property

#End Region

#Region " Event Handlers "
    Private Sub frmIdentifyChecks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"
        Try
            Dim resourceManager As New WIC.Common.ResourceManager
            Me.Icon = resourceManager.GetIcon(4137D)
            ' A Mode value outside these three branches leaves both grids without column styles
            ' and without data.
            If mMode = ModeEnum.CustodyChange Then
                HelpProvider1.SetHelpKeyword(Me, "Clinic\Identify_Benefits_to_Reprint_for_Custody_Change__SCREEN.htm")
                Me.Text = "Identify Benefits to Reprint for Custody Change"
                gbReprintReason.Visible = False
                AddColumnsToChecksGrid()
                AddColumnsToCheckItemsGrid()
                GetFoodInstruments()
            ElseIf mMode = ModeEnum.LostStolen Then
                HelpProvider1.SetHelpKeyword(Me, "Clinic\Identify_Lost_Stolen_Benefits__SCREEN.htm")
                Me.Text = "Identify Lost/Stolen Benefits"
                GroupBox1.Text = "Select Benefits"
                gbReprintReason.Visible = True
                rdoLost.Checked = False
                rdoStolen.Checked = False
                AddColumnsToChecksGrid()
                AddColumnsToCheckItemsGrid()
                GetFoodInstruments()
            ElseIf mMode = ModeEnum.Void Then
                HelpProvider1.SetHelpKeyword(Me, "Clinic\Identify_Benefits_to_Void__SCREEN.htm")
                Me.Text = "Identify Benefits to Void"
                gbReprintReason.Visible = False
                GroupBox1.Text = "Select Benefits to Void"
                AddColumnsToChecksGrid()
                AddColumnsToCheckItemsGrid()
                GetFoodInstruments()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        ' This runs after the Try block rather than in a Finally, but exceptions are caught above,
        ' so the cursor is still restored when loading fails.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'just go to confirm checks screen. 
        Dim mfrmConfirmChecks As frmConfirmChecks
        Dim FiListItems As FoodInstrumentListItems
        Dim n As Integer

        Try
            ' Verify throws a verification exception listing the problems; the Catch below passes
            ' it to HandleException, so no confirmation dialog is created.
            Verify()
            mfrmConfirmChecks = New frmConfirmChecks

            ' Only lost/stolen mode sends a reprint reason; Verify has already made sure one of
            ' the two radio buttons is ticked.
            If Me.Mode = ModeEnum.LostStolen Then
                If rdoLost.Checked = True Then
                    mfrmConfirmChecks.ReprintReason = ReprintReasonEnum.Lost
                ElseIf rdoStolen.Checked = True Then
                    mfrmConfirmChecks.ReprintReason = ReprintReasonEnum.Stolen
                End If
            End If

            FiListItems = New FoodInstrumentListItems
            ' This walks grid rows by position and reads the checkbox in column 0. Each ticked
            ' row's item is flagged Selected and added to a fresh collection, so the confirmation
            ' form receives only the chosen benefits.
            For n = 0 To mFiListItems.Count - 1
                'maybe there is far better way to do next line
                If dgChecks(n, 0) = True Then
                    mFiListItems.Item(n).Selected = True
                    FiListItems.Add(mFiListItems.Item(n))
                End If
            Next

            mfrmConfirmChecks.FoodInstrumentListItems = FiListItems

            mfrmConfirmChecks.Mode = Me.Mode
            Dim DResult As DialogResult
            DResult = mfrmConfirmChecks.ShowDialog()
            ' When the confirmation is not accepted, this form stays open with its ticks intact so
            ' the user can change the selection.
            If DResult = System.Windows.Forms.DialogResult.OK Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                Exit Sub
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region
    Private Sub btnApplyFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#Region " Private Methods "
    ''' <summary>
    ''' Sets up the column layout. MappingName must match the type name of the bound collection for
    ''' the DataGrid to use this style. The checkbox bound to Selected has to stay first, because
    ''' ChecksSelected, btnOK_Click and dgChecks_Click read the tick at column index 0.
    ''' </summary>
    Private Sub AddColumnsToChecksGrid()
        Dim ts As New DataGridTableStyle
        ts.MappingName = "FoodInstrumentListItems"
        ts.RowHeadersVisible = False

        WIC.Windows.Common.GuiUtils.AddCheckboxColumnToTableStyle(ts, "Selected", "Select", 75, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "ParticipantName", "Participant Name", 200, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "SerialNumber", "Benefit Number", 100, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "FirstUseDate", "First Date to Use", 100, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "LastUseDate", "Last Date to Use", 100, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "IssuedDate", "Date Issued", 100, "", HorizontalAlignment.Left, False)
        ts.AllowSorting = True
        dgChecks.TableStyles.Add(ts)
        dgChecks.AllowNavigation = False
        ts = Nothing
    End Sub

    Private Sub GetFoodInstruments()
        Try
            ' Fetches the household's benefits by last use date, passing today's date and the
            ' signed-in staff member's agency. The filters below narrow the result on the client.
            mFiListItems = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFisByLastUseDate(mHouseholdId, "", Today, ApplicationManager.CurrentStaffMember.Location.AgencyId)
            ' only want fi's that are not voided, stolen, lost or paid.
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters
            ' A date still equal to Date.MinValue means the event never happened, so the
            ' And-joined filters keep only benefits that are not voided, stolen, lost or paid.
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("VoidedDate", DRALENIA.BPDS.DataAccess.OperatorType.Equals, Date.MinValue), DRALENIA.BPDS.DataAccess.ComparerType.And)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ReportedStolenDate", DRALENIA.BPDS.DataAccess.OperatorType.Equals, Date.MinValue), DRALENIA.BPDS.DataAccess.ComparerType.And)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ReportedLostDate", DRALENIA.BPDS.DataAccess.OperatorType.Equals, Date.MinValue), DRALENIA.BPDS.DataAccess.ComparerType.And)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("PaidDate", DRALENIA.BPDS.DataAccess.OperatorType.Equals, Date.MinValue), DRALENIA.BPDS.DataAccess.ComparerType.And)
            ' only want paper fi's
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("DeliverySystemType", DRALENIA.BPDS.DataAccess.OperatorType.NotEquals, "E"), DRALENIA.BPDS.DataAccess.ComparerType.And)
            mFiListItems = mFiListItems.Search(filters)

            ' The data source is cleared and a new BindingContext set before rebinding. This drops
            ' the grid's row position and currency state from any earlier binding.
            dgChecks.DataSource = Nothing
            dgChecks.BindingContext = New BindingContext
            dgChecks.DataSource = mFiListItems

            ' With no matching benefits, no row is selected and the items grid is left as it was.
            If mFiListItems.Count > 0 Then
                dgChecks.SelectRow(0)
                dgCheckItems.DataSource = mFiListItems(0).FoodInstrumentItems
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the items of the benefit under the grid's current cell. Clearing the data source first
    ''' makes the grid rebind even when the new collection has the same type.
    ''' </summary>
    Private Sub GetFoodInstrumentItems()
        Try
            If mFiListItems.Count > 0 Then
                dgCheckItems.DataSource = Nothing
                dgCheckItems.DataSource = mFiListItems(dgChecks.CurrentCell.RowNumber).FoodInstrumentItems
                dgCheckItems.Refresh()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the read-only items layout; MappingName has to match the type name of the item
    ''' collection that is bound as the data source.
    ''' </summary>
    Private Sub AddColumnsToCheckItemsGrid()
        Dim ts As New DataGridTableStyle
        ts.RowHeadersVisible = True
        ts.MappingName = "FoodInstrumentItems"
        ts.ReadOnly = True
        ts.RowHeadersVisible = False
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "ItemQuantity", "Quantity", 100, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "Description", "Description", 300, "", HorizontalAlignment.Left, False)
        ts.AllowSorting = True
        ts.ReadOnly = True
        dgCheckItems.TableStyles.Add(ts)
        dgCheckItems.AllowNavigation = False
    End Sub

    ''' <summary>
    ''' Returns True on the first ticked row. It returns False when nothing is ticked or the list is
    ''' empty.
    ''' </summary>
    Private Function ChecksSelected() As Boolean
        Dim SelectedFlag As Boolean = False
        Dim n As Integer
        'see if row is selected
        For n = 0 To mFiListItems.Count - 1
            If dgChecks(n, 0) Then
                SelectedFlag = True
                Exit For
            End If
        Next
        Return SelectedFlag
    End Function

    ''' <summary>
    ''' Every failed check is added before anything is thrown, so the user sees all problems in a
    ''' single message. The control Tags passed to each Rule link the message to the grid or the
    ''' reason group.
    ''' </summary>
    Private Sub Verify()
        Dim Rules As New DRALENIA.BPDS.Rules

        ' Void mode takes its empty-list message from the resource manager; the other modes use a
        ' literal message.
        If mFiListItems.Count = 0 Then
            If mMode = ModeEnum.Void Then
                Rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10481D), "", CStr(Me.dgChecks.Tag)))
            Else
                Rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "There are no benefits listed to select.", "", CStr(Me.dgChecks.Tag)))
            End If
        ElseIf ChecksSelected() = False Then
            Rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "At least one benefit must be selected.", "", CStr(Me.dgChecks.Tag)))
        End If

        ' This check is separate from the list checks above, so an empty list and a missing reason
        ' are both reported together.
        If Me.Mode = ModeEnum.LostStolen And Me.rdoLost.Checked = False And Me.rdoStolen.Checked = False Then
            Rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "A selection is required in the Reprint Reason.", "", CStr(Me.gbReprintReason.Tag)))
        End If

        If Rules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(Rules)
        End If
    End Sub

    Private Sub dgChecks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgChecks.Click
        Try
            Dim CheckColumn As Integer = 0
            Dim Pos As Point
            Dim HTI As DataGrid.HitTestInfo
            Pos = dgChecks.PointToClient(Control.MousePosition)
            ' The hit test uses the mouse position, so clicks on headers, borders or empty space
            ' are ignored.
            HTI = dgChecks.HitTest(Pos)
            If (HTI.Type <> DataGrid.HitTestType.Cell) Then Return
            If dgChecks.CurrentCell.ColumnNumber = CheckColumn Then   'Checkbox column
                ' Mono's check box column keeps the state it read on the cell's edit and writes it back when the cell is
                ' left (a row clicked into lost the tick set here): its edit is ended first, the row's value kept.
                dgChecks.EndEdit(dgChecks.TableStyles(0).GridColumnStyles(0), dgChecks.CurrentCell.RowNumber, True)
                ' Flips the tick of the current row: a ticked row becomes unticked and an unticked
                ' one becomes ticked.
                If dgChecks(dgChecks.CurrentCell.RowNumber, 0) = True Then
                    dgChecks(dgChecks.CurrentCell.RowNumber, 0) = False
                Else
                    dgChecks(dgChecks.CurrentCell.RowNumber, 0) = True
                End If
                ' Highlights the whole row so the user can see which benefit was toggled.
                dgChecks.Select(dgChecks.CurrentCell.RowNumber)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgChecks_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgChecks.CurrentCellChanged
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            ' Skips the lookup while the grid has no data source, as happens before binding and
            ' briefly while GetFoodInstruments rebinds.
            If dgChecks.DataSource IsNot Nothing Then
                GetFoodInstrumentItems()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

#End Region

End Class

' CHANGE LOG:
' 9/1/2004: Added local resource manager.
' 10/12/05 - PER-144 - Allow users to view first and last use dates so the first available benefit to spend can be selected.  Changed check grid to be a DataGrid instead of 
'               multiple labels, and added First Date to Use and Last Date to Use columns.
