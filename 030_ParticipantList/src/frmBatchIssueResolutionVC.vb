' Drives a batch issuance grid of participants: the grid is bound through mBindingSource to
' mBoundTable, and row numbers, button states and the checked-row count are recomputed after each
' change to that binding. Checkbox edits flow through CellMouseUp, CellValueChanged and
' CountCheckedRows into NumberOfCheckedRows, which gates benefit issuance and feeds its label. A
' timer drains queued household IDs a few at a time and refreshes only those still in the current
' result set. Searches are bracketed by BeginSearch and EndSearch, which must be called as a pair
' because only EndSearch restores the cursor and renumbers rows.
Imports WIC.Windows.Common.WicPrintServer
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Windows.FoodInstruments
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Utilities
Imports WIC.Shared.Security
Imports WIC.Security
Imports VB = Microsoft.VisualBasic.Strings
Imports System.IO
Imports WIC.Reporting
Imports WIC.Reporting.ReportTypeEnum
Imports WIC.Shared.ClientSettings
Partial Public Class frmBatchIssueResolution
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Lets SetErrorText re-invoke itself on the UI thread when called from a worker thread.
    ''' </summary>
    Public Delegate Sub SetTextCallback(ByVal text As String)

    ''' <summary>
    ''' Grid column names used to look cells and columns up by name, so each value must match the
    ''' Name of a column in the grid.
    ''' </summary>
    Private Class dgvCols
        Public Shared RowNumber As String = "colRowNumber"
        Public Shared IsSelected As String = "colIsSelected"
        Public Shared StateWicId As String = "colStateWicId"
        Public Shared HouseHoldId As String = "colHouseHoldId"
        Public Shared LastName As String = "colLastName"
        Public Shared FirstName As String = "colFirstName"
        Public Shared MiddleInitial As String = "colMiddleInitial"
        Public Shared City As String = "colCity"
        Public Shared Clinic As String = "colClinic"
        Public Shared DOB As String = "colDOB"
        Public Shared LastLdtu As String = "colLastLdtu"
        Public Shared Category As String = "colCategory"
        Public Shared CertEndDate As String = "colCertEndDate"
        Public Shared MidCertDueDate As String = "colMidCertDueDate"
        Public Shared IssuanceFrequency As String = "colIssuanceFrequency"
        Public Shared LastNutEdu As String = "colLastNutEdu"
        Public Shared LastAnthrop As String = "colLastAnthrop"
        Public Shared LastBloodWork As String = "colLastBloodWork"
        Public Shared Ready As String = "colReady"
        Public Shared Issues As String = "colIssues"
        Public Shared CertStartDate As String = "colCertStartDate"
        Public Shared IsTermed As String = "colIsTermed"
        Public Shared IsBatch As String = "ColIsBatch"
        Public Shared CertTermReason As String = "colCertTermReason"
        Public Shared ClinicID As String = "colClinicID"
        Public Shared AgencyID As String = "colAgencyID"
    End Class

#Region " Variables, etc "


    ''' <summary>
    ''' Holds one set of timings plus a row count; Add sums another instance into this one field by
    ''' field, so a running total can be built from per-pass results.
    ''' </summary>
    Private Class TimeElapsed
        Public Total As TimeSpan = System.TimeSpan.FromSeconds(0)
        Public Processing As TimeSpan = System.TimeSpan.FromSeconds(0)
        Public Loading As TimeSpan = System.TimeSpan.FromSeconds(0)
        Public RowCnt As Integer = 0

        Public Sub New(ByVal L As TimeSpan, ByVal Pr As TimeSpan, ByVal Tot As TimeSpan, Rows As Integer)
            Loading = L
            Processing = Pr
            Total = Tot
            RowCnt = Rows
        End Sub
        Public Sub New()

        End Sub

        Public Sub Add(ByVal et As TimeElapsed)
            Total = Total.Add(et.Total)
            Loading = Loading.Add(et.Loading)
            Processing = Processing.Add(et.Processing)
            RowCnt += et.RowCnt
        End Sub
    End Class

#End Region

    ''' <summary>
    ''' Double-clicking a row routes through the Resolve button, so the permission check and
    ''' selection check there also apply; PerformClick does nothing while the button is disabled,
    ''' which SetButtonsState arranges when the grid is empty.
    ''' </summary>
    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        btnResolveErrors.PerformClick()
    End Sub

    ''' <summary>
    ''' Writes the error text to a file whose name is the folder path plus a suffix, not a file
    ''' inside that folder; for household 123 the path is C:\temp\468\1231.txt, which sits in
    ''' C:\temp\468 because only that folder is created.
    ''' </summary>
    Private Sub btnSaveErrors_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveErrors.Click
        Dim txt As String = txtErrors.Text
        Dim dir As String = "C:\temp\468"
        If System.IO.Directory.Exists(dir) = False Then
            System.IO.Directory.CreateDirectory(dir)
        End If
        If txtdebugHouseholdID.Text <> "" Then
            dir = dir & "\" & txtdebugHouseholdID.Text
        Else
            dir = dir & "\" & Format(Now(), "HHmmssfff")
        End If
        Dim path As String = dir & "1.txt"
        System.IO.File.WriteAllText(path, txt)
    End Sub

    ''' <summary>
    ''' Re-runs the check process for the current row's household alone and shows only its errors in
    ''' the second error box.
    ''' </summary>
    Private Sub btnCheckErrors_Click(sender As System.Object, e As System.EventArgs) Handles btnCheckErrors.Click
        Try
            If DGV.CurrentCell Is Nothing Then
                Return
            End If
            Dim row As DataGridViewRow = DGV.Rows(DGV.CurrentCell.RowIndex)

            Dim stateWicId As String = CStr(row.Cells(dgvCols.StateWicId).Value)
            Dim hhId As String = CStr(row.Cells(dgvCols.HouseHoldId).Value)
            Dim clnid As String = CStr(row.Cells(dgvCols.ClinicID).Value)
            Dim agyid As String = CStr(row.Cells(dgvCols.AgencyID).Value)

            ' Only the state WIC ID and household ID are copied into the list item; clinic and
            ' agency for the check process come from the form's own fields.
            Dim osh As New WIC.Participant.OnSiteListItem()
            With osh
                .StateWicId = stateWicId
                .HouseholdId = hhId
            End With
            Dim Chkproc As New WIC.Windows.FoodInstruments.CheckProcess(mClinicId, mAgencyID)

            txtErrors2.Text = Chkproc.ProcessChecksForOnsiteHouseholdsGetErrorsOnly(osh)
            txtErrors2.Visible = True
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Opening a participant folder requires Add access to Batch Issue Resolution, and acts on
    ''' highlighted rows rather than on the checkbox column.
    ''' </summary>
    Private Sub btnResolveErrors_Click(sender As System.Object, e As System.EventArgs) Handles btnResolveErrors.Click
        Try
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.BatchIssueResolution) Then
                Dim message As String = "You need Add or Full permission for Batch Issue Resolution."
                MsgBox(message, MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            If HasAtleastOneRecordSelected() Then
                OpenParticipantFolder()
            End If
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Puts a blank line between bullet items, so "A.•B" becomes "A." followed by two line breaks
    ''' and then "•B".
    ''' </summary>
    Private Sub SetErrorText(txt As String)
        txt = txt.Replace(".•", "." & vbCrLf & vbCrLf & "•")

        ' When called off the UI thread the already-reformatted text is marshalled back here; the
        ' second Replace finds no ".•" left, so the text is unchanged.
        If txtErrors.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetErrorText)
            Me.Invoke(d, New Object() {txt})
        Else
            txtErrors.Text = txt
        End If
    End Sub

    ''' <summary>
    ''' mRebinding is true only while the binding source resets, and the Finally clears it even if
    ''' the reset or renumbering throws.
    ''' </summary>
    Private Sub ReBindGrid()
        If Not mBindingSource Is Nothing Then
            Try
                mRebinding = True
                mBindingSource.ResetBindings(False)
                DGV.Refresh()
                DGV.Update()
                ' Resetting the bindings can rebuild the displayed rows, so row numbers are
                ' reassigned afterwards.
                Renumber()
            Finally
                mRebinding = False
            End Try
        End If

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            ' Agency and clinic are reset only when the user is allowed to change them; otherwise
            ' the fixed selection is kept.
            If cboAgency.Enabled Then
                cboAgency.SelectedIndex = 0
                cboClinic.SelectedIndex = 0
            End If
            cboCity.SelectedIndex = 0
            cboIssuanceType.SelectedIndex = 0
            cboStatus.SelectedIndex = 0
            lblRecordsCountValue.Text = ""
            lblRecordsCheckedValue.Text = ""
            ' Rows are cleared only when something is bound, then the empty table is rebound so
            ' the grid shows no rows and SetButtonsState disables the row buttons.
            If mBindingSource.Count > 0 Then
                mBoundTable.Rows.Clear()
            End If
            SetErrorText("")
            mBindingSource.DataSource = mBoundTable
            DGV.DataSource = mBindingSource

            lbTerminationReason.ClearSelected()

            SetButtonsState()

        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid as shown, except that the Issues column is made visible and the checkbox
    ''' column and select-all box are hidden for the duration of the conversion.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim strSaveFilePath As String
            Dim saveFileDialog As SaveFileDialog
            saveFileDialog = New SaveFileDialog()
            saveFileDialog.Filter = "Excel files (*.xlsx)|*.xlsx"
            If saveFileDialog.ShowDialog = DialogResult.OK Then
                strSaveFilePath = saveFileDialog.FileName

                ' Both removal arrays are empty, so every visible column goes into the file.
                Dim arNamesToRemove As Integer() = New Integer() {}
                Dim arColsToRemove As String() = New String() {}
                Dim dtc As New DatasetExcelConversion

                DGV.Columns(dgvCols.Issues).Visible = True
                DGV.Columns(dgvCols.IsSelected).Visible = False
                chkSelectAll.Visible = False

                dtc.ConvertDgvToFile(DGV, arColsToRemove, arNamesToRemove, strSaveFilePath, False, False)

                DGV.Columns(dgvCols.Issues).Visible = False
                DGV.Columns(dgvCols.IsSelected).Visible = True
                chkSelectAll.Visible = True

            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            ' Issues is hidden again, and the checkbox column and select-all box shown again, even
            ' if the conversion throws.
            DGV.Columns(dgvCols.Issues).Visible = False
            DGV.Columns(dgvCols.IsSelected).Visible = True
            chkSelectAll.Visible = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SetButtonsState()
        Dim HasRows As Boolean = DGV.Rows.Count > 0
        btnIssueBenefits.Enabled = HasRows
        btnResolveErrors.Enabled = HasRows
        btnExport.Enabled = HasRows
    End Sub

    ''' <summary>
    ''' Counts highlighted rows (SelectedRows), not rows whose checkbox is ticked; those are tracked
    ''' by NumberOfCheckedRows.
    ''' </summary>
    Private Function HasAtleastOneRecordSelected() As Boolean
        If Not DGV.SelectedRows Is Nothing AndAlso DGV.SelectedRows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Each tick takes at most three household IDs from the refresh queue, stopping early at the
    ''' first failed TryGetRemove, and refreshes only those still in mCurrentHouseholds.
    ''' </summary>
    Private Sub tmrRefresh_Tick(sender As Object, e As EventArgs) Handles tmrRefresh.Tick
        Try
            Dim WeHaveTakenOverTheCursor As Boolean = False
            Dim hh As String
            For i As Integer = 1 To 3
                hh = ""
                If mHouseholdsToRefresh.TryGetRemove(0, hh) Then
                    If mCurrentHouseholds.Contains(hh) Then
                        Try
                            ' If a wait cursor is already showing, some other operation owns it,
                            ' so the flag is set and the cursor is left alone; once set, the flag
                            ' stays set for the remaining passes of this tick.
                            If Cursor Is Cursors.WaitCursor Then
                                WeHaveTakenOverTheCursor = True
                            Else
                                Cursor = Cursors.WaitCursor
                            End If
                            RefreshGrid(hh)
                        Finally
                            If Not WeHaveTakenOverTheCursor Then
                                Cursor = Cursors.Default
                            End If
                        End Try
                    End If
                Else
                    Exit For
                End If
            Next
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event with an empty body keeps the grid from showing its default error dialog
    ''' for cell formatting or parsing errors.
    ''' </summary>
    Private Sub DGV_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGV.DataError


    End Sub
    ''' <summary>
    ''' Ctrl+C copies only the current cell's value as text, not the whole selection.
    ''' </summary>
    Private Sub Dgv_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        If e.KeyCode = Keys.C AndAlso e.Modifiers = Keys.Control AndAlso DGV.CurrentCell IsNot Nothing Then
            Clipboard.SetDataObject(DGV.CurrentCell.Value.ToString(), True)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Unticks select-all and clears lstET before a search starts; the wait cursor set here stays
    ''' until EndSearch.
    ''' </summary>
    Private Sub BeginSearch()
        Cursor = Cursors.WaitCursor
        chkSelectAll.Checked = False
        lstET.Clear()
    End Sub

    ''' <summary>
    ''' Restores the cursor, numbers the new rows and enables or disables the row buttons for the
    ''' new result count.
    ''' </summary>
    Private Sub EndSearch()
        Cursor = Cursors.Default
        Renumber()
        SetButtonsState()
    End Sub

    Private Sub lblMaxRows_DoubleClick(sender As Object, e As EventArgs) Handles lblRecordsCount.DoubleClick

    End Sub

    ''' <summary>
    ''' Issuing benefits needs Full access to Batch Issue Benefit and at least one ticked row; the
    ''' permission message template has its #MSG# placeholder filled in.
    ''' </summary>
    Private Sub btnIssueBenefits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIssueBenefits.Click

        Try
            If Not (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Full, FeatureTypeEnum.BatchIssueBenefit)) Then
                Dim message As String = ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.GeneralPermission)
                Dim permissionNeeded As String = "issue benefits."
                'Replace the place holder with information specific to this permission
                message = message.Replace("#MSG#", permissionNeeded)
                MsgBox(message, MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            If NumberOfCheckedRows = 0 Then
                Dim st As String = "Please check at least one participant."
                MsgBox(st, MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If

            ' Counts ticked rows whose ISBATCH is "N", which the prompt treats as pick-up; with 3
            ' ticked rows of which 2 are "N", the user sees "2 Participants are marked Pick-up..."
            ' and may cancel.
            Dim cnt As Integer = 0
            For Each row As ds_ParticipantsForBatchDisplay.PARTICIPANTSFORBATCHRow In mBoundTable.Rows
                If row.ISSELECTED = False Then
                    Continue For
                End If
                If row.ISBATCH = "N" Then
                    cnt += 1
                End If
            Next
            Dim ans As MsgBoxResult = MsgBoxResult.Ok
            If cnt > 0 Then
                Dim str As String
                If cnt = 1 Then
                    str = "1 Participant is marked Pick-up and will not be printed."
                Else
                    str = String.Format("{0} Participants are marked Pick-up and will not be printed.", cnt)
                End If
                ans = MsgBox(str, MsgBoxStyle.OkCancel, Me.Text)
                If ans = MsgBoxResult.Cancel Then
                    Return
                End If
            End If

            ' The options dialog receives the whole bound table, ticked and unticked rows alike,
            ' plus the selected agency and clinic; a search is re-run only when it closes with OK.
            Using f As New frmBatchIssueOptions(mBoundTable, mACC.SelectedAgencyID, mACC.SelectedClinicID)
                f.Icon = Me.Icon
                If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                    btnSearch.PerformClick()
                End If
            End Using
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Only edits to the checkbox column trigger a recount; the guard covers a grid that has no
    ''' such column.
    ''' </summary>
    Private Sub DGV_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellValueChanged
        Try
            If DGV.Columns(dgvCols.IsSelected) Is Nothing Then
                Exit Sub
            End If
            Select Case e.ColumnIndex
                Case DGV.Columns(dgvCols.IsSelected).Index
                    CountCheckedRows()
            End Select
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The setter keeps the checked-count label in step with the stored value, so the field should
    ''' only be changed through this property.
    ''' </summary>
    Private Property NumberOfCheckedRows() As Integer
        Get
            Return mNumberOfCheckedRows
        End Get
        Set(ByVal value As Integer)
            mNumberOfCheckedRows = value
            lblRecordsCheckedValue.Text = value.ToString
        End Set
    End Property

    ''' <summary>
    ''' mSkipCounting suppresses the recount during bulk updates; CType turns an empty cell value
    ''' into False, so such rows are not counted.
    ''' </summary>
    Private Sub CountCheckedRows()
        If mSkipCounting Then
            Exit Sub
        End If
        Dim RowCtr As Integer = 0

        For Each row As DataGridViewRow In DGV.Rows
            If CType(row.Cells(dgvCols.IsSelected).Value, Boolean) Then
                RowCtr += 1
            End If
        Next
        NumberOfCheckedRows = RowCtr
    End Sub



    ''' <summary>
    ''' A checkbox edit is not committed until the cell is left, so EndEdit is called to commit it
    ''' at once and raise CellValueChanged for the recount.
    ''' </summary>
    Private Sub DGV_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseUp
        Try
            If DGV.Columns(dgvCols.IsSelected) Is Nothing Then
                Exit Sub
            End If
            Select Case e.ColumnIndex
                Case DGV.Columns(dgvCols.IsSelected).Index
                    DGV.EndEdit()
            End Select
            ' A right-click moves the current cell to the clicked cell, so the context menu's
            ' above and below actions anchor on the row that was clicked.
            If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                DGV.CurrentCell = DGV.Rows(e.RowIndex).Cells(e.ColumnIndex)
            End If
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Numbers rows 1 to n in their displayed order, so it must run again after any sort or rebind.
    ''' </summary>
    Private Sub Renumber()
        Dim i As Integer = 0
        For Each row As DataGridViewRow In DGV.Rows
            i += 1
            row.Cells(dgvCols.RowNumber).Value = i.ToString
        Next
    End Sub

    Private Sub DGV_Sorted(sender As Object, e As EventArgs) Handles DGV.Sorted
        Try
            Renumber()
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Pins the row-number column at 60 and the checkbox column at 30; setting the width inside
    ''' this handler raises it again, but with the same width, so the change settles.
    ''' </summary>
    Private Sub DGV_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles DGV.ColumnWidthChanged
        If DGV.Columns(dgvCols.RowNumber) Is Nothing Then
            Exit Sub
        End If
        Select Case e.Column.Index
            Case DGV.Columns(dgvCols.RowNumber).Index
                e.Column.Width = 60
            Case DGV.Columns(dgvCols.IsSelected).Index
                e.Column.Width = 30
        End Select
    End Sub

    ''' <summary>
    ''' The check and uncheck menu items need an anchor row, so the menu is not shown when there is
    ''' no current cell.
    ''' </summary>
    Private Sub cmnuDGV_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmnuDGV.Opening
        Try
            If DGV.CurrentCell Is Nothing Then
                e.Cancel = True
            End If
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cmnuDGV_CheckAbove_Click(sender As Object, e As System.EventArgs) Handles cmnuDGV_CheckAbove.Click
        Try
            CheckUnCheckContextMenu(True, False)
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub cmnuDGV_UncheckAbove_Click(sender As Object, e As System.EventArgs) Handles cmnuDGV_UncheckAbove.Click
        Try
            CheckUnCheckContextMenu(False, False)
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub cmnuDGV_CheckBelow_Click(sender As Object, e As System.EventArgs) Handles cmnuDGV_CheckBelow.Click
        Try
            CheckUnCheckContextMenu(True, True)
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub cmnuDGV_UncheckBelow_Click(sender As Object, e As System.EventArgs) Handles cmnuDGV_UncheckBelow.Click
        Try
            CheckUnCheckContextMenu(False, True)
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Ticks or unticks all rows from the current row upward or downward, including the current row
    ''' itself; with the current row at index 4 and Below set, rows 4 to the last are changed.
    ''' </summary>
    Private Sub CheckUnCheckContextMenu(ByVal Checked As Boolean, ByVal Below As Boolean)
        If DGV.CurrentCell Is Nothing Then Exit Sub
        Try
            ' Counting is suspended so that each row change does not trigger a full recount; the
            ' Finally turns it back on and counts once, even if an update throws.
            mSkipCounting = True
            Dim RowNum As Integer = DGV.CurrentCell.RowIndex
            ' The checkbox cell is given 1 or 0, which CountCheckedRows converts to True or False.
            Dim tf As Integer = If(Checked, 1, 0)
            For Each row As DataGridViewRow In DGV.Rows
                If Below Then
                    If (row.Index >= RowNum) Then
                        row.Cells(dgvCols.IsSelected).Value = tf
                    End If
                Else
                    If (row.Index <= RowNum) Then
                        row.Cells(dgvCols.IsSelected).Value = tf
                    End If
                End If
            Next
        Finally
            mSkipCounting = False
            CountCheckedRows()
        End Try


    End Sub

    ''' <summary>
    ''' Refreshes the grid for the household ID typed into the debug box and confirms it in the
    ''' second error box; an empty box only produces a prompt.
    ''' </summary>
    Private Sub btnRecalculate_Click(sender As System.Object, e As System.EventArgs) Handles btnRecalculate.Click

        Try
            If txtdebugHouseholdID.Text = "" Then
                MsgBox("enter debug household id")
                Exit Sub
            End If
            RefreshGrid(txtdebugHouseholdID.Text)
            txtErrors2.Text = "Refreshed Household " & txtdebugHouseholdID.Text
            txtErrors2.Visible = True

        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub DGV_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellContentClick

    End Sub
End Class
