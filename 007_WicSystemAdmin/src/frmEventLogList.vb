' Lists the event log entries of the signed-in staff member's agency in a read-only grid and opens
' the full text of a chosen entry in a view-only log dialog. The Load handler builds the grid
' columns, fetches the entries as XML from the system service, deserialises them into
' mEventLogItems and binds that collection to the grid. It then swaps each entry's creator id for
' the matching staff member's name. The double-click handler and the View button both read the
' current grid row number into RowIndex and use it as an index into mEventLogItems, so grid rows
' and collection positions must stay in the same order.
Imports Wic.ServiceAgents

Public Class frmEventLogList

#Region " Class Scope Declarations "

    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Row number of the grid's current cell, written by both view handlers just before it indexes
    ''' mEventLogItems.
    ''' </summary>
    Private RowIndex As Integer
    ''' <summary>
    ''' Entries bound to the grid; Load replaces this with a fresh collection and overwrites its
    ''' items' CreateUserId values with staff names.
    ''' </summary>
    Private mEventLogItems As New WIC.Common.EventLogItems
    ' Window title constant
    Private Const WindowTitle As String = "View Event Logs"
    ''' <summary>
    ''' Must match the name the grid reports for the bound collection, otherwise this table style
    ''' and its three columns are not applied.
    ''' </summary>
    Private Const TableMappingName As String = "EventLogItems"
    ' Columns in the event log grid
    Private Const CreateDateMappingColumn As String = "CreateDate"
    Private Const CreateDateHeaderText As String = "Creation Date"
    Private Const CreateDateColumnWidth As Integer = 100
    Private Const UserIdMappingColumn As String = "CreateUserId"
    Private Const UserIdHeaderText As String = "User Id"
    Private Const UserIdColumnWidth As Integer = 200
    Private Const ProcessMappingColumn As String = "ProcessDescription"
    Private Const ProcessHeaderText As String = "Process"
    Private Const ProcessColumnWidth As Integer = 230

#End Region

#Region "Helper Methods"
    ''' <summary>
    ''' Builds one table style with three left-aligned, non-read-only columns and attaches it to the
    ''' grid; Load calls it before binding the data.
    ''' </summary>
    Private Sub AddColumnsToGrid()

        Dim tableStyle As New DataGridTableStyle

        tableStyle.RowHeadersVisible = False
        tableStyle.MappingName = TableMappingName

        ' Column for Create Date
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, CreateDateMappingColumn, CreateDateHeaderText, CreateDateColumnWidth, "", HorizontalAlignment.Left, False)

        ' Column for User name
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, UserIdMappingColumn, UserIdHeaderText, UserIdColumnWidth, "", HorizontalAlignment.Left, False)

        ' Column for Process
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(tableStyle, ProcessMappingColumn, ProcessHeaderText, ProcessColumnWidth, "", HorizontalAlignment.Left, False)

        dgEventLogs.TableStyles.Add(tableStyle)
        ' Hides the grid's links into child lists, so it stays a flat list of entries.
        dgEventLogs.AllowNavigation = False
    End Sub
#End Region

#Region " Windows Form Event Handlers "

    'Add Handlers and associated code for form events here
    Private Sub dgEventLogs_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgEventLogs.DoubleClick

        ' Only a bound grid is required before the dialog opens.
        If dgEventLogs.DataSource IsNot Nothing Then
            RowIndex = dgEventLogs.CurrentCell.RowNumber
            dgEventLogs.Select(RowIndex)
            ' The Using block disposes the modal dialog once ShowDialog returns.
            Using objViewLog As New WIC.Windows.Common.frmViewLog
                objViewLog.TextToDisplay() = mEventLogItems.Item(RowIndex).LogText
                objViewLog.CallingModule = WIC.Common.CallingModuleTypeEnum.Admin
                objViewLog.ViewOnly = True
                objViewLog.ShowDialog()
            End Using
        End If

    End Sub
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        Dim objViewLog As New WIC.Windows.Common.frmViewLog
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            ' Show view form only if event log row is available
            If dgEventLogs.VisibleRowCount > 0 Then
                RowIndex = dgEventLogs.CurrentCell.RowNumber
                dgEventLogs.Select(RowIndex)
                objViewLog.TextToDisplay() = mEventLogItems.Item(RowIndex).LogText
                objViewLog.CallingModule = WIC.Common.CallingModuleTypeEnum.Admin
                objViewLog.ViewOnly = True
                objViewLog.ShowDialog()
            End If
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            ' Disposed in Finally so the dialog is released even when reading the entry fails.
            objViewLog.Dispose()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub
    Private Sub frmViewEventLogs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strEventLogItems As String
        Dim objStaffMembers As New WIC.Utilities.StaffMembers
        Dim objStaffMember As WIC.Utilities.StaffMember
        Dim strStaffMembers As String
        Dim cnt As Integer
        Me.Cursor = Cursors.WaitCursor
        Dim objTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Me.Cursor = Cursors.WaitCursor
        Try

            Me.Icon = mResourceManager.GetIcon(4134D)
            Me.Text = WindowTitle
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
                            WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.SystemAdmin, WIC.Common.HelpIntegration.MainExecutableModeEnum.MainApplication)


            AddColumnsToGrid()

            ' Get all event logs for the Agency
            mEventLogItems = New WIC.Common.EventLogItems
            ' The agency id comes from the location of the staff member currently signed in, so
            ' only that agency's entries are requested.
            strEventLogItems = ServiceInstance.SystemServices.GetEventLogItems(WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId)
            objTranslator.fromXML(strEventLogItems, mEventLogItems)

            ' A new BindingContext gives the grid its own currency manager rather than the form's.
            dgEventLogs.BindingContext = New BindingContext
            dgEventLogs.DataSource = mEventLogItems
            If mEventLogItems.Count > 0 Then

                ' Staff members are fetched with empty arguments, and only when there is at least
                ' one entry to label.
                strStaffMembers = ServiceInstance.SystemServices.GetClinicStaffMembers(String.Empty, String.Empty)
                objTranslator.fromXML(strStaffMembers, objStaffMembers)
                objStaffMember = New WIC.Utilities.StaffMember
                ' For each entry, the first staff member whose UserProfileId equals CreateUserId
                ' supplies the Name that replaces it; Exit For leaves only the inner loop. An
                ' entry whose id matches nobody keeps its raw id, and because the bound items
                ' themselves are changed, the grid shows the names.
                For cnt = 0 To mEventLogItems.Count - 1
                    For Each objStaffMember In objStaffMembers
                        If mEventLogItems.Item(cnt).CreateUserId = objStaffMember.UserProfileId Then
                            mEventLogItems.Item(cnt).CreateUserId = objStaffMember.Name
                            Exit For
                        End If
                    Next
                Next
                ' Select the first event log
                dgEventLogs.Select(0)

                dgEventLogs.Enabled = True
            Else
                ' With no entries both the grid and the View button are disabled.
                btnView.Enabled = False
                dgEventLogs.Enabled = False
            End If
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            objTranslator = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

#End Region

End Class
