' Shows every income eligibility amount in a read-only grid, and the form keeps no changes of its
' own. Add and edit hand off to the update dialog, while delete calls the participant service
' directly. After any of these, DisplayData fetches the whole list from the service again and
' binds a new collection. The grid's current row number is the only link between the row the user
' sees and the item in mIncomeEligibilityAmounts, so the grid cannot be sorted and the collection
' is replaced rather than patched. Each handler shows the wait cursor, sends failures to
' HandleException and restores the cursor in Finally.
#Region "Imports"

Imports WIC.Common
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess

#End Region

''' <summary>
''' Lists the income eligibility amounts of every fiscal year, by year and household size, and
''' lets staff add, edit and delete them. Add and edit go through
''' frmUpdateIncomeEligibilityAmount, which saves the amount itself; the list is read again after
''' each change so it keeps the service's order.
''' </summary>
Public Class frmIncomeEligibilityAmounts
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constructor"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Bound to the grid; the grid's row number indexes it.
    ''' </summary>
    Private mIncomeEligibilityAmounts As New WIC.Participant.IncomeEligibilityAmounts
    Private mResourceManager As New ResourceManager

    Private Const FormTitle As String = "Income Eligibility Amounts"

#End Region

#Region "Form Event Procedures"

    Private Sub frmIncomeEligibilityAmounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        Try
            ' A separate BindingContext gives the grid its own currency manager, so its position
            ' over the list is not shared with other bound controls on the form.
            dgIncomeEligibilityAmounts.BindingContext = New BindingContext()
            Text = FormTitle
            Me.Icon = mResourceManager.GetIcon(4127D)
            ' The table style must be added before DisplayData binds the list for the first time,
            ' so the grid opens with these columns.
            SetDataGridTableStyle()
            ' Row 0 is requested. On an empty list nothing is selected and Edit and Delete stay
            ' disabled.
            DisplayData(0)
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            ' This runs on success and on failure, so a failed load never leaves the wait cursor
            ' showing.
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Control Event Procedures"

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Using disposes the modal dialog once it closes. Cancel leaves the grid untouched;
            ' only OK reloads it.
            Using dialog As New frmUpdateIncomeEligibilityAmount
                dialog.FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    DisplayData(0)
                End If
            End Using
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Cursor = Cursors.WaitCursor
        Try
            ' An empty grid has no current row to index the collection with, so the handler does
            ' nothing in that case.
            If dgIncomeEligibilityAmounts.VisibleRowCount > 0 Then
                ' This is captured before the dialog opens. It picks the amount to edit and is
                ' also the row selected again after the reload.
                Dim rowNumber As Integer = dgIncomeEligibilityAmounts.CurrentCell.RowNumber
                Using dialog As New frmUpdateIncomeEligibilityAmount
                    dialog.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit
                    dialog.IncomeEligibilityAmount = mIncomeEligibilityAmounts(rowNumber)
                    If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        ' If the reloaded list is shorter, DisplayData clamps the row: with 3 rows
                        ' left and row 5 requested, row 2 is selected.
                        DisplayData(rowNumber)
                    End If
                End Using
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor
        Try
            If dgIncomeEligibilityAmounts.VisibleRowCount > 0 Then
                ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
                If MsgBox(mResourceManager.GetString(10379D), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    Dim translator As New Translator
                    Dim xml As String = String.Empty
                    ' The current row's amount is serialized as the delete request. An empty reply
                    ' skips the error check below.
                    translator.toXML(mIncomeEligibilityAmounts(dgIncomeEligibilityAmounts.CurrentCell.RowNumber), xml)
                    xml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.DeleteIncomeEligibilityAmount(xml)
                    ' A reply carrying an error is raised here, and the list is left as it was.
                    If xml.Length > 0 Then
                        Dim dsTranslator As New DataSetTranslator
                        dsTranslator.CheckForException(xml)
                    End If
                    ' This is reached only when no exception was raised. The list is then read
                    ' again from the service and the first row is selected.
                    DisplayData(0)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dgIncomeEligibilityAmounts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgIncomeEligibilityAmounts.DoubleClick
        ' A double click that does not land on a row does nothing. On a row it takes the same path
        ' as the Edit button.
        If dgIncomeEligibilityAmounts.RowWasClicked Then btnEdit.PerformClick()
    End Sub

#End Region

#Region "Private Methods"

    Private Sub SetDataGridTableStyle()
        Dim aGridTableStyle As New System.Windows.Forms.DataGridTableStyle()

        ' The mapping name must match the bound collection's type name, or the grid ignores
        ' this style and shows its default columns.
        aGridTableStyle.MappingName = "IncomeEligibilityAmounts"
        aGridTableStyle.RowHeadersVisible = False
        ' Each column maps to a property of the items by name. The "c" format shows the three
        ' amounts as currency in the current culture.
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, "FiscalYear", "Fiscal Year", 80, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, "HouseholdSize", "Household Size", 90, "", HorizontalAlignment.Right, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, "AnnualAmount", "Annual", 100, "c", HorizontalAlignment.Right, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, "MonthlyAmount", "Monthly", 90, "c", HorizontalAlignment.Right, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, "WeeklyAmount", "Weekly", 90, "c", HorizontalAlignment.Right, False)
        ' Sorting is off so that grid row numbers keep matching positions in the collection. The
        ' grid is read-only, so changes go only through the dialog and the service.
        aGridTableStyle.AllowSorting = False
        aGridTableStyle.ReadOnly = True

        dgIncomeEligibilityAmounts.TableStyles.Add(aGridTableStyle)
        ' Turning AllowNavigation off stops the grid from offering links to child rows.
        dgIncomeEligibilityAmounts.AllowNavigation = False
    End Sub

    ''' <summary>
    ''' Reads every fiscal year's amounts, binds them and selects the given row when there is one.
    ''' </summary>
    Private Sub DisplayData(ByVal rowNumber As Integer)
        ' A service failure propagates to the calling handler before anything is replaced, so the
        ' old collection stays bound.
        Dim xml As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetIncomeEligibilityAmounts(String.Empty)
        Dim translator As New Translator()
        ' A fresh collection is filled on each call, so items from an earlier read never linger.
        mIncomeEligibilityAmounts = New WIC.Participant.IncomeEligibilityAmounts
        translator.fromXML(xml, CType(mIncomeEligibilityAmounts, DRALENIA.BPDS.BusinessObjectCollection))

        ' DataSource is cleared first so the grid drops its old binding before the new collection
        ' is attached.
        dgIncomeEligibilityAmounts.DataSource = Nothing
        dgIncomeEligibilityAmounts.DataSource = mIncomeEligibilityAmounts
        dgIncomeEligibilityAmounts.Refresh()
        If mIncomeEligibilityAmounts.Count > 0 Then
            ' Math.Min keeps the requested row inside the list.
            dgIncomeEligibilityAmounts.Select(Math.Min(rowNumber, mIncomeEligibilityAmounts.Count - 1))
        End If
        ' Both buttons follow the count, so they are disabled exactly when there is nothing to
        ' edit or delete.
        btnEdit.Enabled = mIncomeEligibilityAmounts.Count > 0
        btnDelete.Enabled = mIncomeEligibilityAmounts.Count > 0
    End Sub

#End Region

End Class
