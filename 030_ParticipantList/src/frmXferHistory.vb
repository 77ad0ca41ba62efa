' A search screen for participant transfer history: it filters by state WIC ID, name parts and an
' optional date range, shows the matches in a read-only sortable grid and can print them. On Apply
' Filter, Verify runs first and throws FormVerificationException if any rule is broken; only after
' it passes is the service agent queried. Each returned row then gets display strings, the list is
' sorted by effective date and bound to the grid. Print sends whatever list the last search left
' in mXferHistoryListItems. mResource exists only while Load or Apply Filter is running.
#Region " Imports "
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DRALENIA.BPDS
Imports WIC.Participant
Imports WIC.Reporting
Imports WIC.Shared
Imports WIC.Windows.Reporting
#End Region

Public Class frmXferHistory

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region " Private Variables "
    ''' <summary>
    ''' Holds the last search result. It is replaced by the service call, bound to the grid and read
    ''' by Print.
    ''' </summary>
    Private mXferHistoryListItems As New XferHistoryListItems
    ''' <summary>
    ''' Set to Nothing after each use, so any method that reads it, such as Verify, needs its caller
    ''' to create it first.
    ''' </summary>
    Private mResource As WIC.Common.ResourceManager
    ''' <summary>
    ''' Kept across header clicks together with mSortColumn and handed to GuiUtils.SortDataGrid on
    ''' each header click.
    ''' </summary>
    Private mSortDirection As DataAccess.SortDirection
    Private mSortColumn As String
    ''' <summary>
    ''' Reused on every verification; Verify clears it before checking.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mUtils As WIC.Common.Utilities
    ''' <summary>
    ''' With PadChar, pads an entered ID on the left to eight digits. For example, "123" becomes
    ''' "00000123" when the box loses focus.
    ''' </summary>
    Private Const PadSize As Int32 = 8
    Private Const PadChar As Char = "0"c
    ''' <summary>
    ''' Set in MouseDown so that MouseUp skips sorting when the press landed on a column border for
    ''' resizing.
    ''' </summary>
    Private IsGridResize As Boolean = False
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' The column mapping names must match properties of XferHistoryListItem; XferDateTime and
    ''' Participant are only filled in by btnApplyFilter_Click.
    ''' </summary>
    Private Sub SetDataGridTableStyles()
        Dim ts As New DataGridTableStyle()

        ' Unbinds the grid before the style is added, so no stale data shows under the new
        ' columns.
        Me.ClearGrid()
        ts.RowHeadersVisible = True
        ts.MappingName = "XferHistoryListItems"
        ts.ReadOnly = True

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "XferDateTime", "Transfer Date/Time", 200, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "StateWicId", "State WIC ID", 75, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "Participant", "Participant Name", 250, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "XferFrom", "From", 60, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "XferTo", "To", 60, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, "StaffId", "Staff ID", 80, "", HorizontalAlignment.Left, False)
        dgTransferHistory.TableStyles.Add(ts)
        dgTransferHistory.AllowNavigation = False
        ' Set after the style is added to the grid; the grid holds the same object, so the setting
        ' still applies.
        ts.AllowSorting = True
        ts = Nothing
    End Sub

    Private Sub ClearGrid()
        dgTransferHistory.DataSource = Nothing
        dgTransferHistory.Refresh()
    End Sub

    ''' <summary>
    ''' Any broken rule is collected, and a FormVerificationException carrying all of them is
    ''' thrown, so the caller skips the search. The outcome depends only on the rule count, not on
    ''' PassedVerification.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        Dim PassedVerification As Boolean = True

        Try
            ' If every criterion is empty, one rule is added and Exit Try skips the date checks.
            If Trim(umeStateWICID.Text) = "" And _
                Trim(txtFirst.Text) = "" And _
                Trim(txtLast.Text) = "" And _
                Trim(txtMI.Text) = "" And _
                uccFrom.Value Is DBNull.Value And _
                uccTo.Value Is DBNull.Value Then

                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, Me.mResource.GetString(10009), "", "StateWicId")
                PassedVerification = False
                Me.umeStateWICID.Focus()
                Me.umeStateWICID.Select(0, 0)
                Exit Try
            End If

            ' A From date later than now breaks a rule. Otherwise a From date without a To date
            ' does. For example, From set to tomorrow with To empty yields only the future-date
            ' rule, because the To block below is skipped.
            If Not uccFrom.Value Is DBNull.Value Then
                If uccFrom.Value > Now Then
                    Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, Me.mResource.GetString(10005), "", "From")
                    uccFrom.Focus()
                ElseIf uccTo.Value Is DBNull.Value Then
                    Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, Me.mResource.GetString(10010), "", "To")
                    uccTo.Focus()
                End If
            End If

            ' Mirrors the From check: a future To date, or a To date without a From date, breaks a
            ' rule.
            If Not uccTo.Value Is DBNull.Value Then
                If uccTo.Value > Now Then
                    Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, Me.mResource.GetString(10005), "", "To")
                    uccTo.Focus()
                ElseIf uccFrom.Value Is DBNull.Value Then
                    Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, Me.mResource.GetString(10011), "", "From")
                    uccFrom.Focus()
                End If
            End If

            ' Runs only when both dates are set. For example, From 03/10 and To 03/01 adds a rule
            ' keyed to "To" and moves focus to From.
            If Not uccTo.Value Is DBNull.Value And Not uccFrom.Value Is DBNull.Value Then
                If uccFrom.Value > uccTo.Value Then
                    Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, Me.mResource.GetString(10012), "", "To")
                    PassedVerification = False
                    uccFrom.Focus()
                End If
            End If
        Catch ex As Exception
            ' An exception raised while checking is turned into a rule, so it surfaces as a
            ' verification failure rather than escaping.
            Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, ex.Message, "", "")
        End Try

        If Me.mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(Me.mBrokenRules)
        End If
    End Sub
    ''' <summary>
    ''' Keeps a key only if IsSpecialCharacters or IsAlphaCharacter accepts its code; any other key
    ''' is swallowed by setting Handled.
    ''' </summary>
    Private Sub txtFirst_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirst.KeyPress
        Dim ki As Integer
        ki = Asc(e.KeyChar)
        If (WIC.Common.Utilities.IsSpecialCharacters(ki)) Or (WIC.Common.Utilities.IsAlphaCharacter(ki)) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub txtLast_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLast.KeyPress
        Dim ki As Integer
        ki = Asc(e.KeyChar)
        If (WIC.Common.Utilities.IsSpecialCharacters(ki)) Or (WIC.Common.Utilities.IsAlphaCharacter(ki)) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The flow is: verify, query the service, decorate each row, sort, bind. An empty result
    ''' clears the grid, disables Print and shows a message.
    ''' </summary>
    Private Sub btnApplyFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyFilter.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Must be created before Verify, which reads its messages, and before the no-results
            ' message below.
            Me.mResource = New WIC.Common.ResourceManager
            Verify()

            Dim stateWicId As String = Me.umeStateWICID.Text.Trim
            Dim firstName As String = txtFirst.Text.Trim
            Dim lastName As String = txtLast.Text.Trim
            Dim middleInitial As String = txtMI.Text.Trim
            ' The date controls' Text is passed as a string, not their Value.
            Dim dateFrom As String = uccFrom.Text
            Dim dateTo As String = uccTo.Text

            ' A service failure is reported here and the flow goes on. The list was cleared first,
            ' so it falls into the no-results branch.
            Try
                Me.mXferHistoryListItems.Clear()
                Me.mXferHistoryListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetXferHistory(stateWicId, lastName, firstName, middleInitial, dateFrom, dateTo)
            Catch ex As Exception
                Me.HandleException(ex, Me.Text)
            End Try

            If Me.mXferHistoryListItems.Count > 0 Then
                dgTransferHistory.Enabled = True
                btnPrint.Enabled = True
                Dim xferHistoryListItem As XferHistoryListItem
                ' Builds the display fields for each row. For example, LastName "Smith", FirstName
                ' "Ann" and an empty MiddleInitial give "Smith, Ann " with a trailing space. The
                ' date/time is EffectiveDate as MM/dd/yyyy, then a space, then EffectiveTime.
                For Each xferHistoryListItem In mXferHistoryListItems
                    With xferHistoryListItem
                        Dim sb As New System.Text.StringBuilder
                        sb.Append(.LastName)
                        sb.Append(", ")
                        sb.Append(.FirstName)
                        sb.Append(" ")
                        sb.Append(.MiddleInitial)
                        .Participant = sb.ToString
                        sb = Nothing

                        sb = New System.Text.StringBuilder
                        sb.Append(.EffectiveDate.ToString("MM/dd/yyyy"))
                        sb.Append(" ")
                        sb.Append(.EffectiveTime)
                        .XferDateTime = sb.ToString
                        sb = Nothing
                    End With
                Next

                ' Sorts on the EffectiveDate property, not on the combined XferDateTime string.
                mXferHistoryListItems.Sort("EffectiveDate", DataAccess.SortDirection.Ascending)
                dgTransferHistory.DataSource = mXferHistoryListItems
                dgTransferHistory.Refresh()
            Else
                ClearGrid()
                dgTransferHistory.Enabled = False
                MsgBox(Me.mResource.GetString(10013), MsgBoxStyle.Exclamation, Me.Text)
                btnPrint.Enabled = False
                Me.umeStateWICID.Select(0, 0)
                Me.umeStateWICID.Focus()
            End If

        Catch ex As DRALENIA.BPDS.FormVerificationException
            ' Only verification failures are caught here. The grid and Print are disabled so that
            ' earlier results cannot be printed against the new criteria.
            ClearGrid()
            btnPrint.Enabled = False
            dgTransferHistory.Enabled = False
            Me.HandleException(ex, Me.Text)
        Finally
            ' Released whether or not the search succeeded.
            Me.mResource = Nothing
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtMI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMI.KeyPress
        Dim ki As Integer
        ki = Asc(e.KeyChar)
        If WIC.Common.Utilities.IsAlphaCharacter(ki) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets up the help file, the title, the grid columns and the icon. Print stays disabled until
    ''' a search returns rows.
    ''' </summary>
    Private Sub frmXferHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The help file is looked up one folder above the application's base directory.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\Clinic.chm"

            Me.Cursor = Cursors.WaitCursor
            btnPrint.Enabled = False
            Me.Text = "View Participant Transfer History"
            SetDataGridTableStyles()
            ' Created only to fetch the icon, then released.
            mResource = New WIC.Common.ResourceManager

            umeStateWICID.Select()
            umeStateWICID.Focus()
            Me.Icon = mResource.GetIcon(4002)

            Me.Cursor = Cursors.Default
            mResource = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmXferHistory_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mXferHistoryListItems = Nothing
        mBrokenRules = Nothing
    End Sub

    ''' <summary>
    ''' Prints the list held from the last successful search, in landscape with horizontal duplex.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objRE As New ReportEngine

        Dim objPrintSettings As New PrintSettings
        objPrintSettings.PaperOrientation = PaperOrientation.Landscape

        Try
            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New XferHistoryReportDefinition(Me.mXferHistoryListItems), Settings.PrinterType.ParticipantList, 1, PaperOrientation.Landscape, DuplexSetting.Horizontal)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            objPrintSettings = Nothing
            objRE = Nothing
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Skips padding when the box is empty, so an empty ID still counts as no criterion in Verify.
    ''' </summary>
    Private Sub umeStateWICID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeStateWICID.LostFocus
        If Not umeStateWICID.Text = "" Then
            umeStateWICID.Text = umeStateWICID.Text.PadLeft(PadSize, PadChar)
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' A click on a column header sorts by that column. Clicks ending a column resize, as flagged
    ''' in MouseDown, are ignored.
    ''' </summary>
    Private Sub dgTransferHistory_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgTransferHistory.MouseUp
        If IsGridResize Then
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim myPt As System.Drawing.Point = New System.Drawing.Point(e.X, e.Y)
        Dim myHTI As System.Windows.Forms.DataGrid.HitTestInfo
        Dim dgWork As System.Windows.Forms.DataGrid
        dgWork = CType(sender, System.Windows.Forms.DataGrid)
        myHTI = dgWork.HitTest(myPt)

        If myHTI.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then

            ' The hit-test column index selects a column style in the first table style; its
            ' MappingName, a property name, is the sort key.
            WIC.Windows.Common.GuiUtils.SortDataGrid(Me.dgTransferHistory, _
            dgTransferHistory.TableStyles.Item(dgTransferHistory.TableStyles(0).MappingName).GridColumnStyles(myHTI.Column).MappingName, _
            mSortColumn, mSortDirection)

        End If
        Me.Cursor = Cursors.Default
        myPt = Nothing
    End Sub

    Private Sub dgTransferHistory_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgTransferHistory.MouseDown
        Try
            Dim DgHitInfo As System.Windows.Forms.DataGrid.HitTestInfo
            DgHitInfo = dgTransferHistory.HitTest(e.X, e.Y)

            ' Any error during the hit test is treated as not resizing, so the next MouseUp sorts
            ' as usual.
            IsGridResize = (DgHitInfo.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnResize)
        Catch ex As Exception
            IsGridResize = False
        End Try
    End Sub

    Private Sub uccFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccFrom.KeyDown
        ' if nothing entered, prevent up/down key from incrementing field to nothing
        If uccFrom.Value Is DBNull.Value And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    Private Sub uccTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccTo.KeyDown
        ' if nothing entered, prevent up/down key from incrementing field to nothing
        If uccTo.Value Is DBNull.Value And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
            e.Handled = True
        End If
    End Sub

#End Region

End Class
