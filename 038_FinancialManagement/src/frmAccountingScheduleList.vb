' Loads every accounting period from the financial service as XML, translates it into an
' AccountingPeriods collection and sorts it by year and then period. It shows the periods in a
' DataGrid bound to a DataTable of preformatted strings. Load must run Initialize, LoadGridLayout
' and DisplayGridData in that order, because the grid needs both the collection and the table
' style before data is bound. The Edit, Details and double-click handlers all check permission,
' call Verify to make sure a row is current, and then call ShowAccountingPeriodDialog. That method
' looks up the period by the grid's current row index, and an OK result rebuilds the grid at the
' same row.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FinancialManagement
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Windows.Common

''' <summary>
''' Lists the accounting periods (the accounting schedule) by year and period. Edit and Details
''' open frmUpdateAccountingSchedule on the selected period; only Edit with edit permission on the
''' accounting schedule lets the period be opened or closed for adjustment. Grid row N always shows
''' the collection item at index N.
''' </summary>
Public Class frmAccountingScheduleList

#Region " Constants "
    ''' <summary>
    ''' Becomes the window caption, which the message boxes and HandleException calls then reuse
    ''' through Me.Text.
    ''' </summary>
    Private Const Title As String = "Accounting Schedule List"
    ''' <summary>
    ''' Used both as the table style mapping name and as the DataTable name.
    ''' </summary>
    Private Const TableMappingName As String = "AccountingPeriods"

    ''' <summary>
    ''' Each column name is passed both to the table style in LoadGridLayout and to the DataColumn
    ''' in DisplayGridData, so a column shows only while the two stay equal.
    ''' </summary>
    Private Const YearColumnName As String = "AccountingYear"
    Private Const YearColumnHeading As String = "Year"
    Private Const YearColumnWidth As Integer = 60

    Private Const PeriodColumnName As String = "AccountingPeriodValue"
    Private Const PeriodColumnHeading As String = "Period"
    Private Const PeriodColumnWidth As Integer = 60

    Private Const DescriptionColumnName As String = "AccountingPeriodDescription"
    Private Const DescriptionColumnHeading As String = "Period Name"
    Private Const DescriptionColumnWidth As Integer = 200

    Private Const StartDateColumnName As String = "StartDate"
    Private Const StartDateColumnHeading As String = "Start Date"
    Private Const StartDateColumnWidth As Integer = 90

    Private Const EndDateColumnName As String = "EndDate"
    Private Const EndDateColumnHeading As String = "End Date"
    Private Const EndDateColumnWidth As Integer = 90

    Private Const OpenColumnName As String = "IsOpen"
    Private Const OpenColumnHeading As String = "Open for Adjustment"
    Private Const OpenColumnWidth As Integer = 120

    ''' <summary>
    ''' Dates are turned into strings with this pattern before they go into the table, giving a
    ''' two-digit month and day and a four-digit year separated by slashes.
    ''' </summary>
    Private Const DateFormat As String = "MM/dd/yyyy"
    ''' <summary>
    ''' Shown in the "Open for Adjustment" column according to the period's open flag.
    ''' </summary>
    Private Const YesValue As String = "Yes"
    Private Const NoValue As String = "No"

    ''' <summary>
    ''' These texts replace "#MSG#" in the access-denied message.
    ''' </summary>
    Private Const EditPermission As String = "edit accounting schedule."
    Private Const ViewPermission As String = "view accounting schedule."
#End Region

#Region " Member Variables "
    ''' <summary>
    ''' Filled and sorted once in Initialize; row indexes in the grid and the period lookup in
    ''' ShowAccountingPeriodDialog both index into it.
    ''' </summary>
    Private mAccountingPeriods As AccountingPeriods
    ''' <summary>
    ''' Set in Initialize; the icon, the verification text and the access-denied messages all come
    ''' from it.
    ''' </summary>
    Private mResourceManager As ResourceManager
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Private Methods "
    ''' <summary>
    ''' Any failure from the service or the translator propagates to the Load handler, which reports
    ''' it and skips the grid setup.
    ''' </summary>
    Private Sub Initialize()
        Dim translator As New Translator

        mResourceManager = New ResourceManager
        Me.Icon = mResourceManager.GetIcon(4126D)
        Me.Text = Title

        mAccountingPeriods = New AccountingPeriods
        translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetAllAccountingPeriods, mAccountingPeriods)
        ' Sorting fixes the row order; for example, year 5 period 2, year 4 period 7 and year 5
        ' period 1 come out as 4/7, 5/1, 5/2.
        mAccountingPeriods.Sort(New AccountingPeriodComparer)
    End Sub

    ''' <summary>
    ''' Builds one table style with six columns and no row headers; the DataGrid uses it only for a
    ''' bound table whose name equals the style's MappingName.
    ''' </summary>
    Private Sub LoadGridLayout()
        Dim tableStyle As New DataGridTableStyle

        tableStyle.RowHeadersVisible = False
        ' If this did not match the DataTable's TableName, the DataGrid would fall back to its
        ' default layout with default headings and widths.
        tableStyle.MappingName = TableMappingName
        GuiUtils.AddColumnToTableStyle(tableStyle, YearColumnName, YearColumnHeading, YearColumnWidth, "", HorizontalAlignment.Right, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, PeriodColumnName, PeriodColumnHeading, PeriodColumnWidth, "", HorizontalAlignment.Right, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, DescriptionColumnName, DescriptionColumnHeading, DescriptionColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, StartDateColumnName, StartDateColumnHeading, StartDateColumnWidth, "", HorizontalAlignment.Center, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, EndDateColumnName, EndDateColumnHeading, EndDateColumnWidth, "", HorizontalAlignment.Center, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, OpenColumnName, OpenColumnHeading, OpenColumnWidth, "", HorizontalAlignment.Left, False)
        ' A user sort would break the row-to-collection index mapping.
        tableStyle.AllowSorting = False
        dgAccountingPeriods.TableStyles.Add(tableStyle)
    End Sub

    ''' <summary>
    ''' Rebuilds the whole table from mAccountingPeriods on every call and then makes rowIndex the
    ''' current, highlighted row. With an empty collection the grid is left unbound and Edit and
    ''' Details are disabled.
    ''' </summary>
    Private Sub DisplayGridData(ByVal rowIndex As Integer)
        Dim table As DataTable
        Dim row As DataRow
        Dim period As AccountingPeriod
        Dim index As Integer

        ' Unbinding first means an empty collection leaves the grid blank and Verify sees a
        ' Nothing DataSource.
        dgAccountingPeriods.DataSource = Nothing

        If mAccountingPeriods.Count > 0 Then
            table = New DataTable
            table.TableName = TableMappingName
            ' Every column is a string, so the grid shows exactly the text formatted below rather
            ' than applying its own formatting.
            table.Columns.Add(New DataColumn(YearColumnName, GetType(String)))
            table.Columns.Add(New DataColumn(PeriodColumnName, GetType(String)))
            table.Columns.Add(New DataColumn(DescriptionColumnName, GetType(String)))
            table.Columns.Add(New DataColumn(StartDateColumnName, GetType(String)))
            table.Columns.Add(New DataColumn(EndDateColumnName, GetType(String)))
            table.Columns.Add(New DataColumn(OpenColumnName, GetType(String)))

            For index = 0 To mAccountingPeriods.Count - 1
                period = mAccountingPeriods(index)
                row = table.NewRow()
                ' The cells are filled by position, so the order here must follow the order in
                ' which the columns were added above.
                row(0) = period.AccountingYear
                row(1) = period.AccountingPeriodValue
                row(2) = period.AccountingPeriodDescription
                row(3) = period.StartDate.ToString(DateFormat)
                row(4) = period.EndDate.ToString(DateFormat)
                row(5) = IIf(period.IsAcocuntingPeriodOpen, YesValue, NoValue)
                table.Rows.Add(row)
            Next
            ' Hides the blank new-record row, which would be a grid row with no matching
            ' collection item.
            table.DefaultView.AllowNew = False

            dgAccountingPeriods.DataSource = table
            ' Only clamps upward; for example, rowIndex 5 with three periods becomes 2.
            If rowIndex >= mAccountingPeriods.Count Then rowIndex = mAccountingPeriods.Count - 1
            dgAccountingPeriods.CurrentRowIndex = rowIndex
            ' Select adds the row highlight on top of making it current.
            dgAccountingPeriods.Select(rowIndex)

            btnEdit.Enabled = True
            btnDetails.Enabled = True
        Else
            btnEdit.Enabled = False
            btnDetails.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Raises a FormVerificationException unless a row of the grid is current.
    ''' </summary>
    Private Sub Verify()
        ' Clears any earlier error halo before checking.
        Dim rules As New Rules

        ClearHalo()
        ' Rejects an unbound grid, no current row (-1), or an index past the collection end, so
        ' the lookup in ShowAccountingPeriodDialog cannot go out of range.
        If dgAccountingPeriods.DataSource Is Nothing OrElse dgAccountingPeriods.CurrentRowIndex < 0 OrElse dgAccountingPeriods.CurrentRowIndex >= mAccountingPeriods.Count Then
            rules.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(ResourceManager.ResourceIdEnum.SelectionIsRequired), "", CStr(dgAccountingPeriods.Tag))
            Throw New FormVerificationException(rules)
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected period; with isEditMode the dialog may save it, and the grid is then
    ''' refreshed from the saved period.
    ''' </summary>
    Private Sub ShowAccountingPeriodDialog(ByVal isEditMode As Boolean)
        ' Captured before the modal dialog opens, so the refresh reselects the same row.
        Dim rowIndex As Integer = dgAccountingPeriods.CurrentRowIndex
        Dim dialog As New frmUpdateAccountingSchedule

        With dialog
            .IsEditMode = isEditMode
            .AccountingPeriod = mAccountingPeriods(rowIndex)
            ' Cancel or Close leaves the grid untouched; only OK rebuilds it.
            If .ShowDialog() = DialogResult.OK Then
                DisplayGridData(rowIndex)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Orders accounting periods by year, then by period within the year.
    ''' </summary>
    Private Class AccountingPeriodComparer
        Implements IComparer

        ''' <summary>
        ''' Both arguments are cast to AccountingPeriod, so the collection must hold only that type.
        ''' The year decides the order, and the period value only breaks ties within a year.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim periodX As AccountingPeriod = CType(x, AccountingPeriod)
            Dim periodY As AccountingPeriod = CType(y, AccountingPeriod)

            If periodX.AccountingYear <> periodY.AccountingYear Then
                Return periodX.AccountingYear.CompareTo(periodY.AccountingYear)
            End If
            Return periodX.AccountingPeriodValue.CompareTo(periodY.AccountingPeriodValue)
        End Function
    End Class
#End Region

#Region " Event Handlers "
    Private Sub frmAccountingScheduleList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Finally block restores the cursor even when loading fails.
        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FinancialManagement, HelpIntegration.MainExecutableModeEnum.Normal)

        Try
            Initialize()
            LoadGridLayout()
            DisplayGridData(0)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Without Edit permission on FMAcctSchedList, only the access-denied message appears. A failed
    ''' Verify goes to HandleException as a FormVerificationException.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.FMAcctSchedList) Then
                Verify()
                ShowAccountingPeriodDialog(True)
            Else
                MsgBox(mResourceManager.GetString(ResourceManager.ResourceIdEnum.CannotPerformRequestAccessDenied).Replace("#MSG#", EditPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Details needs only Read permission and always opens the dialog read-only.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.FMAcctSchedList) Then
                Verify()
                ShowAccountingPeriodDialog(False)
            Else
                MsgBox(mResourceManager.GetString(ResourceManager.ResourceIdEnum.CannotPerformRequestAccessDenied).Replace("#MSG#", ViewPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A double-click edits the period when the user may edit it, else shows it read-only.
    ''' </summary>
    Private Sub dgAccountingPeriods_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgAccountingPeriods.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A double-click on an unbound grid does nothing.
            If Not dgAccountingPeriods.DataSource Is Nothing Then
                Verify()
                ' The Edit permission result becomes the dialog's edit mode rather than a gate.
                ShowAccountingPeriodDialog(ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.FMAcctSchedList))
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Disposing closes the form directly.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmAccountingScheduleList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Drops the references to the collection and the resource manager when the form closes.
        mAccountingPeriods = Nothing
        mResourceManager = Nothing
    End Sub
#End Region

End Class
