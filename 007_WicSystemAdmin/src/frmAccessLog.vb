' Shows the system access log in a read-only grid and lets the user filter it by one user and a
' date range, print it, or open a purge dialog. At load, the user profiles are fetched from the
' security service into a form-level collection. That collection feeds the single-user combo and
' later supplies display names for log rows. Apply Filter reads the controls and validates them in
' Verify, which throws to abort. It then requests matching entries as XML, deserializes them,
' fills in names, reformats the time strings and rebinds the grid. Print works from the collection
' the last filter left in mAccessLogItems, and a successful purge reruns the filter.
Option Explicit On 
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Reporting
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Common.ResourceManager
Imports WIC.Common.HelpIntegration
Imports WIC.Shared.Settings
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common.GuiUtils
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess 'For DB translator, and filters

Public Class frmAccessLog

    'Member Variables
    Dim mFromDate As Date
    ''' <summary>
    ''' Holds an empty string for all users; otherwise it holds the UserId of the chosen combo
    ''' entry, which is passed straight to the access log request.
    ''' </summary>
    Dim mUserId As String
    Dim mRowIndex As Integer
    ''' <summary>
    ''' Holds the rows from the latest filter; it is replaced by a new instance on every successful
    ''' fetch and read by print.
    ''' </summary>
    Private mAccessLogItems As New AccessLogItems
    Dim mRowCount As Integer
    ''' <summary>
    ''' Reused on each Verify call; it is cleared first so rules from an earlier attempt never carry
    ''' over.
    ''' </summary>
    Dim mBrokenRules As New Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    Dim StaffMembers As New StaffMembers
    ''' <summary>
    ''' Filled once at load from the security service. Both the user combo and the name lookup in
    ''' Apply Filter read it, so if that load fails the combo stays unbound and rows keep whatever
    ''' FullName came back in the XML.
    ''' </summary>
    Dim Users As New UserProfiles

    'Constants
    Private Const WindowTitle As String = "View System Access log"
    ''' <summary>
    ''' Must match the list name the grid reports for the bound AccessLogItems collection, or the
    ''' grid ignores the table style and shows default columns.
    ''' </summary>
    Private Const TableMappingName As String = "AccessLogItems"
    Private Const UserNameMappingColumn As String = "FullName"
    Private Const UserNameHeaderText As String = "User Name"
    Private Const UserNameColumnWidth As Integer = 125
    Private Const DateMappingColumn As String = "DateUsed"
    Private Const DateHeaderText As String = "Date"
    Private Const DateColumnWidth As Integer = 125
    ''' <summary>
    ''' Used both for the grid's date column and to reformat the date parameters sent to the printed
    ''' report.
    ''' </summary>
    Private Const DateFormat As String = "MM/dd/yyyy"
    Private Const LoginTimeMappingColumn As String = "ApplicationStart"
    Private Const LoginTimeHeaderText As String = "Time In"
    Private Const LoginTimeColumnWidth As Integer = 125
    Private Const LogoutTimeMappingColumn As String = "ApplicationEnd"
    Private Const LogoutTimeHeaderText As String = "Time Out"
    Private Const LogoutTimeColumnWidth As Integer = 125

    ''' <summary>
    ''' Size of the report parameter array; print fills indexes 0 through 2.
    ''' </summary>
    Private Const ReportParametersCount As Integer = 3
    Private Const SystemName As String = "SystemName"
    Private Const UserName As String = "UserName"
    Private Const FromDate As String = "FromDate"
    Private Const ToDate As String = "ToDate"

#Region "Form Management"

    ''' <summary>
    ''' Called once at load. It binds the user combo first, then sets both "All" options so the date
    ''' boxes and the combo start disabled.
    ''' </summary>
    Private Sub OnSetControlValues()

        LoadUsers()

        uccFromDate.Enabled = False
        uccToDate.Enabled = False

        radDateAll.Checked = True
        radUsersAll.Checked = True

        uccFromDate.Enabled = False
        uccToDate.Enabled = False
        cboSingleUser.Enabled = False

    End Sub

    ''' <summary>
    ''' Copies the filter choices into fields before Verify runs.
    ''' </summary>
    Private Sub OnGetControlValues()

        'Date Filter
        If radDateAll.Checked Then
            mFromDate = Nothing
        Else
            'Once we have chosen range make sure the value has not been nulled out (Could happen with form entry)
            If uccFromDate.Value IsNot DBNull.Value Then
                ' If the range is chosen but the From box is blank, mFromDate keeps its previous
                ' value rather than being reset.
                mFromDate = CType(uccFromDate.Value, Date)
            End If
        End If

        'User Filter
        If radUsersAll.Checked Then
            mUserId = ""
        Else
            ' SelectedValue is the UserId because the combo's ValueMember is UserId. With no
            ' selection, CStr yields an empty string, and Verify rejects that case afterwards.
            mUserId = (CStr(cboSingleUser.SelectedValue))
        End If

    End Sub

#End Region

#Region " User Entry Verification "

    Private Sub LoadUsers()
        LoadUserProfiles(cboSingleUser)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid's only table style from scratch; clearing first keeps repeated calls from
    ''' Apply Filter from stacking duplicate styles.
    ''' </summary>
    Private Sub AddColumnsToGrid()

        Dim tableStyle As New DataGridTableStyle

        dgSystemAccessLog.TableStyles.Clear()

        tableStyle.RowHeadersVisible = False

        tableStyle.MappingName = TableMappingName

        AddColumnToTableStyle(tableStyle, UserNameMappingColumn, UserNameHeaderText, UserNameColumnWidth, "", HorizontalAlignment.Left, False)
        ' Only the date column gets a format string; the time columns show the text already
        ' produced by ConvertStringToTime.
        AddColumnToTableStyle(tableStyle, DateMappingColumn, DateHeaderText, DateColumnWidth, DateFormat, HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tableStyle, LoginTimeMappingColumn, LoginTimeHeaderText, LoginTimeColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(tableStyle, LogoutTimeMappingColumn, LogoutTimeHeaderText, LogoutTimeColumnWidth, "", HorizontalAlignment.Left, False)

        dgSystemAccessLog.TableStyles.Add(tableStyle)

        ' Disable adding or removing entries from the grid
        dgSystemAccessLog.AllowNavigation = False

    End Sub

    ''' <summary>
    ''' Collects every failing rule before throwing, so the user sees all problems at once. The
    ''' caller's Catch hands the FormVerificationException to HandleException, and no fetch happens.
    ''' </summary>
    Private Sub Verify()

        'Clear the Broken Rules
        mBrokenRules.Clear()

        'Clean up the form (Remove halos if shown)
        ClearHalo()

        'Check for single user value in combo
        If radSingleUser.Checked Then
            If cboSingleUser.SelectedIndex = -1 Then
                ' The message template's {Control Label} placeholder is replaced with the
                ' control's Tag, which is also passed as the rule's control key.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", CType(cboSingleUser.Tag, String)), "", CType(cboSingleUser.Tag, String))
            End If
        End If

        'Check the user entry
        If radRange.Checked Then
            If uccFromDate.Value Is DBNull.Value Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", CType(uccFromDate.Tag, String)), "", CType(uccFromDate.Tag, String))
            End If
            If uccToDate.Value Is DBNull.Value Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", CType(uccToDate.Tag, String)), "", CType(uccToDate.Tag, String))
            End If
        End If

        If Not radDateAll.Checked Then
            ' The ordering check only runs when both dates are present, since a missing one was
            ' already reported above.
            If Not uccFromDate.Value Is DBNull.Value And Not uccToDate.Value Is DBNull.Value Then
                If uccFromDate.Value > uccToDate.Value Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10061), "", "")
                End If
            End If
        End If


        ' Verify only returns normally when no rule was added.
        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' Fetches all user profiles as XML, deserializes them into the form-level Users collection,
    ''' sorts them by StaffMember and binds the given combo. The list shows staff names while
    ''' SelectedValue returns UserId. If no profiles come back, the combo is left unbound.
    ''' </summary>
    Private Sub LoadUserProfiles(ByVal cboBox As ComboBox)
        Dim xlator As New Translator()
        Dim XMLString As String

        Try
            XMLString = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetUserProfiles()

            xlator.fromXML(XMLString, Users)

            If Users.Count > 0 Then
                Users.Sort("StaffMember", SortDirection.Ascending)

                With cboBox
                    ' A fresh BindingContext gives the combo its own currency manager for Users.
                    .BindingContext = New BindingContext
                    .DataSource = Users
                    .DisplayMember = "StaffMember"
                    .ValueMember = "UserId"
                End With

                ' Clearing the selection after binding leaves no user preselected.
                cboBox.SelectedIndex = -1

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            xlator = Nothing
        End Try

    End Sub

#End Region

#Region " Form Event Processing"

    ''' <summary>
    ''' Builds the grid columns before binding so the table style applies, then sets the control
    ''' defaults and the permission-based buttons. Any failure goes to HandleException, and the
    ''' cursor is always restored.
    ''' </summary>
    Private Sub frmViewSystemAccessLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        'Set the Help Provider
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(MainExecutableEnum.AppAdmin, MainExecutableModeEnum.FullApplication)

        Try

            AddColumnsToGrid()

            dgSystemAccessLog.BindingContext = New BindingContext
            ' The collection is still empty here, so the grid starts with no rows and the
            ' visible-row check below disables print.
            dgSystemAccessLog.DataSource = mAccessLogItems

            OnSetControlValues()

            'Display total number of entries in access log
            lblTotalEntriesInLogVal.Text = CStr(mRowCount)

            'If no results then cannot print
            If dgSystemAccessLog.VisibleRowCount = 0 Then btnPrint.Enabled = False

            ' Purge stays enabled only with Update permission on this feature; the click handler
            ' separately checks Delete permission.
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.ViewSystemAccessLog) Then
                btnPurge.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters: read the controls, validate, then fetch. A failed Verify throws before any
    ''' service call, so the grid keeps its previous contents.
    ''' </summary>
    Private Sub btnApplyFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyFilter.Click

        Dim xlator As New Translator()
        Dim xmlString As String
        Dim startDate As Date
        Dim endDate As Date

        Me.Cursor = Cursors.WaitCursor

        Try
            OnGetControlValues()

            Verify()

            AddColumnsToGrid()

            ' A blank date box is sent to the service as Date.MinValue.
            If uccFromDate.Value Is System.DBNull.Value Then
                startDate = Date.MinValue
            Else
                startDate = System.Convert.ToDateTime(uccFromDate.Value)
            End If

            If uccToDate.Value Is System.DBNull.Value Then
                endDate = Date.MinValue
            Else
                endDate = System.Convert.ToDateTime(uccToDate.Value)
            End If

            ' An mUserId of "" requests entries for all users.
            xmlString = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetAccessLogItems(mUserId, startDate, endDate)

            ' The service signals an oversized result with a string such as
            ' "ExceedsRecordCount-52000". The text after the first hyphen, here "52000", is shown
            ' as the row count, and the grid is left as it was.
            If xmlString.StartsWith("ExceedsRecordCount") Then
                Dim numOfRows As String = xmlString.Substring(xmlString.IndexOf("-") + 1, Len(xmlString) - (xmlString.IndexOf("-") + 1))
                MsgBox("The ""All"" option is returning " & numOfRows & " records exceeding the computer's available memory.  Please purge the system access log and retry or provide additional filter criteria.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            ' A new collection is created so rows from an earlier filter never mix with the new
            ' result.
            mAccessLogItems = New AccessLogItems()

            xlator.fromXML(xmlString, mAccessLogItems)

            Dim logItem As AccessLogItem
            Dim profile As UserProfile

            ' Names are matched case-insensitively on UserId. The inner loop does not stop at a
            ' match, so if several profiles share an id the last one wins, and unmatched rows keep
            ' their FullName.
            For Each logItem In mAccessLogItems
                For Each profile In Users
                    If logItem.UserId.ToUpper = profile.UserId.ToUpper Then
                        logItem.FullName = profile.StaffMember
                    End If
                Next
            Next

            ' A new BindingContext keeps the grid from reusing the position it held for the
            ' previous collection.
            dgSystemAccessLog.BindingContext = New BindingContext

            dgSystemAccessLog.DataSource = mAccessLogItems

            'Format the time coming out of the database
            ' For every user in the grid convert each row from Date To String,
            ' to a formatted Time Stamp.
            If mAccessLogItems.Count > 0 Then

                ' For every user in the grid convert each row from Date To String,
                ' to a formatted Time Stamp.
                For Row As Integer = 0 To (mAccessLogItems.Count - 1)

                    ' Blank start or end strings are left as they are; only non-blank values go
                    ' through ConvertStringToTime.
                    If mAccessLogItems.Item(Row).ApplicationStart.Trim.Length > 0 Then _
                        mAccessLogItems.Item(Row).ApplicationStart = _
                                ConvertStringToTime(mAccessLogItems.Item(Row).ApplicationStart)

                    If mAccessLogItems.Item(Row).ApplicationEnd.Trim.Length > 0 Then _
                        mAccessLogItems.Item(Row).ApplicationEnd = _
                                 ConvertStringToTime(mAccessLogItems.Item(Row).ApplicationEnd)
                Next


                'Enable the grid
                dgSystemAccessLog.Select(0)
                ' The first row is selected and the grid enabled only when there is at least one
                ' row.
                dgSystemAccessLog.Enabled = True
            Else
                'Disable the grid
                dgSystemAccessLog.Enabled = False
            End If

            'Display total number of entries in selected records
            lblTotalEntriesInLogVal.Text = CStr(mAccessLogItems.Count)

            'Check if any data is returned, and disable the print button if not
            If mAccessLogItems.Count = 0 Then
                btnPrint.Enabled = False

                ' For an empty result, the grid's data source is cleared only if rows are still
                ' visible, and print stays off.
                If dgSystemAccessLog.VisibleRowCount > 0 Then
                    dgSystemAccessLog.DataSource = Nothing
                End If

                ' The no-records message is shown after the grid and print button are updated.
                MsgBox(mResourceManager.GetString(10527), MsgBoxStyle.Information, Me.Text)
            Else
                btnPrint.Enabled = True
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            xlator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Switching to All users clears the combo selection so a stale user cannot be sent later.
    ''' </summary>
    Private Sub radUsersAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radUsersAll.CheckedChanged
        'Select All not allowing single user selection
        If radUsersAll.Checked Then
            cboSingleUser.Enabled = False
            cboSingleUser.SelectedIndex = -1
        Else
            cboSingleUser.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing the date text when All is chosen also makes print send empty date parameters, since
    ''' print reads the Text of these boxes.
    ''' </summary>
    Private Sub radDateAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radDateAll.CheckedChanged
        'Select All not allowing date range selection
        If radDateAll.Checked Then
            uccFromDate.Enabled = False
            uccToDate.Enabled = False

            uccFromDate.Text = String.Empty
            uccToDate.Text = String.Empty
        Else
            uccFromDate.Enabled = True
            uccToDate.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Both this handler and radDateAll's run on a switch; this one enables the date boxes when a
    ''' range is chosen.
    ''' </summary>
    Private Sub radRange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radRange.CheckedChanged
        'Range requires date entry
        If radRange.Checked Then
            uccFromDate.Enabled = True
            uccToDate.Enabled = True
        Else
            uccFromDate.Enabled = False
            uccToDate.Enabled = False
        End If
    End Sub

    Private Sub radSingleUser_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSingleUser.CheckedChanged
        'Single user selection enabled
        If radSingleUser.Checked Then
            cboSingleUser.Enabled = True
        Else
            'Disable single user selection
            cboSingleUser.Enabled = False
            cboSingleUser.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Requires Delete permission. After the purge dialog returns OK, the current filter is
    ''' reapplied through btnApplyFilter_Click, so the grid and count reflect what remains.
    ''' </summary>
    Private Sub btnPurge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurge.Click

        Dim purgeAccessLog As New frmPurgeAccessLog
        Dim xlator As New Translator
        Dim accessLogItemCollection As New AccessLogItems

        Me.Cursor = Cursors.WaitCursor

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Delete, FeatureTypeEnum.ViewSystemAccessLog) Then
                'Call the code to open the purge form
                If purgeAccessLog.ShowDialog() = DialogResult.OK Then

                    btnApplyFilter_Click(sender, e)

                End If
            Else
                MsgBox(ResourceManager.GetString(5109, "purge", "Log"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            xlator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Prints the rows from the last filter as a one-copy, simplex, landscape document, filling in
    ''' staff names and clinic names first.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Me.Cursor = Cursors.WaitCursor

        Dim engine As New WIC.Windows.Reporting.ReportEngine
        Dim printSetup As New WIC.Windows.Reporting.PrintSettings
        Dim ReportParameter As New WIC.Reporting.ReportParameter
        Dim AccessLogItems As New AccessLogItems
        Dim ReportParameters() As ReportParameter
        Dim ServiceSites As New WIC.Utilities.ServiceSites()
        Dim referenceData As New LocalReferenceData()

        Try
            AccessLogItems = mAccessLogItems

            ' get local reference data
            referenceData.GetData(LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), ServiceSites, Nothing, False)

            ' add full names to the access log items
            For Each logItem As AccessLogItem In AccessLogItems
                ' StaffMembers is matched on UserProfileId case-insensitively; the last match
                ' wins.
                For Each member As StaffMember In StaffMembers
                    If logItem.UserId.ToUpper = member.UserProfileId.ToUpper Then
                        logItem.FullName = member.Name
                    End If
                Next

                ' add clinic name to the access log items
                For Each site As ServiceSite In ServiceSites
                    ' A clinic name is set only when both ServiceSiteId and AgencyId match the
                    ' site.
                    If logItem.ServiceSiteId = site.ServiceSiteId And logItem.AgencyId = site.AgencyId Then
                        logItem.ClinicName = site.Name
                    End If
                Next
            Next

            'Create report parameter array
            ReportParameters = CType(Array.CreateInstance(ReportParameter.GetType, ReportParametersCount), ReportParameter())

            'Create report parameter array items
            ReportParameters(0) = New ReportParameter
            ' Index 0 carries the signed-in user's full name from AuthenticationManager, not the
            ' filtered user.
            ReportParameters(0).Name = UserName
            Dim authManager As New AuthenticationManager
            ReportParameters(0).Value = authManager.CurrentUser.FullName

            ReportParameters(1) = New ReportParameter
            ReportParameters(1).Name = FromDate

            ' The Integer length converts to Boolean, so any non-blank text counts as true. Such
            ' text is parsed and reformatted with DateFormat; otherwise an empty string is sent.
            If uccFromDate.Text.Trim.Length Then
                ReportParameters(1).Value = System.Convert.ToDateTime(uccFromDate.Text).ToString(DateFormat)
            Else
                ReportParameters(1).Value = String.Empty
            End If

            ReportParameters(2) = New ReportParameter
            ReportParameters(2).Name = ToDate

            If uccToDate.Text.Trim.Length Then
                ReportParameters(2).Value = System.Convert.ToDateTime(uccToDate.Text).ToString(DateFormat)
            Else
                ReportParameters(2).Value = String.Empty
            End If

            'Run the report sending to printer
            ReportManager.SendReportToPrinter(New SystemAccessLogReportDefinition(AccessLogItems, ReportParameters), PrinterType.Document, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Stores the current row number in mRowIndex each time the grid selection changes.
    ''' </summary>
    Private Sub dgSystemAccessLog_SelectionChanged() Handles dgSystemAccessLog.SelectionChanged
        'Remember array position

        mRowIndex = dgSystemAccessLog.CurrentCell.RowNumber

    End Sub

#End Region

End Class
