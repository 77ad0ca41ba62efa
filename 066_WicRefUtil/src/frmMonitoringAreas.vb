' Shows a grid of monitoring areas so the user can edit them and save them through the vendor
' service agent, with a violation-type combo column and a numeric sort column. Load runs
' Initialize, which fetches the violation types and the monitor-area dataset, binds the grid
' through a DataView and BindingSource, and, for Data and Master users, applies the locking rules
' and appends one blank row. Grid events route edits through ValidateCell and ValidateRow. A
' delete removes a row from mdsMA and, for rows already saved, keeps a copy in mDeleted. OK runs
' RemoveSortValueGaps, Verify and UpdateMonitoringAreaData in that order, and closing with a
' Cancel result asks about saving by calling btnOK_Click.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Common.HelpIntegration
Imports WIC.ServiceAgents
Imports WIC.Vendor
Imports WIC.Windows.Common.DataGridViewHelper
Imports WIC.Windows.Common.FormHealth
Imports WIC.Security

Public Class frmMonitoringAreas
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' ShowMessage has no case for None, so calling it with None returns the default MsgBoxResult
    ''' value and shows nothing.
    ''' </summary>
    Private Enum MsgType
        None = 0
        PermissionDenied = 1
        RowIsInUse = 2
        DeleteConfirm = 3
        DescriptionMissing = 4
    End Enum

    ''' <summary>
    ''' Column names used to index both dgv.Columns and row cells; each must match a column name in
    ''' the grid.
    ''' </summary>
    Private Class dgvCols
        Public Const MonitorAreaID As String = "MonitorAreaID"
        Public Const Description As String = "Description"
        Public Const ViolationType As String = "ViolationType"
        Public Const SortValue As String = "SortValue"
        Public Const Active As String = "Active"
        Public Const Used As String = "Used"
    End Class

    ''' <summary>
    ''' Decides the locking rules, which rows may be deleted and whether OK saves anything.
    ''' </summary>
    Private mPermissionLevel As AccessLevelTypeEnum
    ''' <summary>
    ''' Working dataset, filled by Initialize; it stays Nothing if Load fails, which btnOK_Click
    ''' checks before saving.
    ''' </summary>
    Private mdsMA As dsMonitorArea
    ''' <summary>
    ''' Holds copies of deleted rows that have a positive, saved id, so UpdateMonitoringAreaData can
    ''' send them as deletions; deleted rows with a temporary id are not kept here.
    ''' </summary>
    Private mDeleted As New dsMonitorArea

#Region "  Form   "

    Public Sub New(ByVal formIcon As System.Drawing.Icon, ByVal permissionLevel As AccessLevelTypeEnum)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Read-only users get a gray, locked grid before Load runs, and Initialize later skips the
        ' blank row and locking step for them.
        If permissionLevel = AccessLevelTypeEnum.ReadOnly Then
            dgv.DefaultCellStyle.BackColor = System.Drawing.Color.Gainsboro
            dgv.ReadOnly = True
        End If

        Icon = formIcon
        mPermissionLevel = permissionLevel

    End Sub

#End Region

#Region "Initialize   "

    Private Sub Initialize()

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(MainExecutableEnum.PrintShopVendor, MainExecutableModeEnum.Normal)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "403400")    'Setting up a Health Department
        HelpProvider1.SetHelpKeyword(Me, "400700")    'Monitoring Areas

        ' The combo column is bound to the dictionary of violation types, so each cell shows an
        ' entry's Value and stores its Key.
        Dim vt As dsViolationTypes = Instance.VendorServicesAgent.GetViolationTypes
        Dim tempDic As Dictionary(Of String, String) = vt.GetViolationTypeDictionary
        Dim column As DataGridViewComboBoxColumn = CType(dgv.Columns(dgvCols.ViolationType), DataGridViewComboBoxColumn)
        column.DataSource = New BindingSource(tempDic, Nothing)
        column.DisplayMember = "Value"
        column.ValueMember = "Key"

        mdsMA = Instance.VendorServicesAgent.GetMonitorAreaData()
        ' Set up the Datagridview
        FixHeaderAlignment(dgv)

        'hide unused columns
        dgv.Columns(dgvCols.Used).Visible = False

        dgv.ColumnDefaultIsDescendingSort(dgvCols.Active)
        Dim dv As New DataView(mdsMA.MonitorArea)
        ' An empty RowFilter lets the view show every row of the table.
        dv.RowFilter = ""
        Dim bs As New BindingSource

        bs.DataSource = dv
        dgv.KeyColumnName = dgvCols.MonitorAreaID
        dgv.DataSource = bs
        ' Accepting changes here marks every loaded row Unchanged, so the RowState and GetChanges
        ' checks made later see only the user's edits; the blank row added below stays in the
        ' Added state.
        mdsMA.AcceptChanges()

        Dim StringList = New List(Of String)
        StringList.Add(dgvCols.Description)
        ' Sorts the rows by the display text of the Description column.
        dgv.Sort(New WIC.Windows.Common.SortableDatagridvew.RowDisplayTextComparer(StringList))

        If dgv.Rows.Count > 0 Then
            btnDelete.Enabled = True
        End If

        ' ReadOnly users get neither the locking rules nor a blank entry row.
        Select Case mPermissionLevel
            Case AccessLevelTypeEnum.Data, AccessLevelTypeEnum.Master
                SetCellShadingAndEditing()
                AddNewDataRowIfNeeded()
        End Select

    End Sub

    ''' <summary>
    ''' The Static counter lives for the whole form instance and yields "-1", "-2" and so on;
    ''' RowIsBlank, DeleteRow and UpdateMonitoringAreaData treat a negative id as a row that has
    ''' never been saved.
    ''' </summary>
    Private Function NextTemporaryMonitorAreaId() As String
        Static iHC As Integer = 0
        iHC -= 1
        Return iHC.ToString
    End Function

    Private Function GetCurrentTableRow() As dsMonitorArea.MonitorAreaRow
        ' Looks up the table row by the key shown in the grid's current row, so a current row must
        ' exist; the result is Nothing when no table row has that key.
        Return mdsMA.MonitorArea.FindByMonitorAreaID(dgv.CurrentRow.Cells(dgvCols.MonitorAreaID).Value.ToString)
    End Function

#End Region

#Region "Helper functions   "

    'Change the passed in row's sort value if another row has the same one
    Private Sub UnduplicateSortValue(ByVal RowIndex As Integer)

        ' Any other row holding the same value is moved up by one, and then checked in turn, so a
        ' clash pushes through the following values. Example: A=1, B=2, C=3, D=4, and D is edited
        ' to 2; B becomes 3, then C becomes 4, which gives A=1, D=2, B=3, C=4.
        Dim testValue As Integer = dgv.Rows(RowIndex).Cells(dgvCols.SortValue).Value

        For Each row As DataGridViewRow In dgv.Rows
            'if I take out the condition that ignores the passed in row
            'you can get recursive loops :)
            If row.Index <> RowIndex Then
                If row.Cells(dgvCols.SortValue).Value = testValue Then
                    row.Cells(dgvCols.SortValue).Value += 1
                    UnduplicateSortValue(row.Index)
                End If
            End If
        Next
    End Sub

    Private Sub RemoveSortValueGaps()

        ' Duplicate values are reassigned 999, 998 and so on, so they sort after the normal values
        ' before the renumbering below.
        Dim startValue As Integer = 999
        Dim workingSortedDictionary As New SortedDictionary(Of Integer, DataGridViewRow)

        'use a dictionary to handle new 999 values that might come in
        For Each row As DataGridViewRow In dgv.Rows
            If workingSortedDictionary.ContainsKey(row.Cells(dgvCols.SortValue).Value) Then
                row.Cells(dgvCols.SortValue).Value = startValue
                startValue -= 1
            End If

            workingSortedDictionary.Add(row.Cells(dgvCols.SortValue).Value, row)
        Next

        'renumber values so there's no gap(s)
        Dim n As Integer = 1
        ' SortedDictionary enumerates in key order, so the rows are numbered 1..n by their current
        ' sort value. Example: 2, 5, 5, 9 gives 2, 5, 9, 999, which is then renumbered 1, 2, 3, 4.
        For Each row As DataGridViewRow In workingSortedDictionary.Values
            If row.Cells(dgvCols.SortValue).Value <> n Then
                row.Cells(dgvCols.SortValue).Value = n
            End If
            n += 1
        Next
    End Sub

    Private Sub UpdateMonitoringAreaData()

        Dim dsTemp As dsMonitorArea = CType(mdsMA.Copy, dsMonitorArea)
        Dim thingsToSave As New MonitorAreas
        Dim dr, drTemp As dsMonitorArea.MonitorAreaRow
        Dim ba, bb As MonitorArea
        Dim IndexOfBusinessClass As Integer
        ' Each grid row must still have a matching row in mdsMA, because drTemp is read for every
        ' row that is not blank.
        For Each row As DataGridViewRow In dgv.Rows
            drTemp = mdsMA.MonitorArea.FindByMonitorAreaID(row.Cells(dgvCols.MonitorAreaID).Value)
            dr = dsTemp.MonitorArea.FindByMonitorAreaID(row.Cells(dgvCols.MonitorAreaID).Value)
            'remove when blank or unchanged
            If RowIsBlank(row) OrElse drTemp.RowState = DataRowState.Unchanged Then
                If dr IsNot Nothing Then
                    dsTemp.MonitorArea.Rows.Remove(dr)
                End If
            Else
                ba = drTemp.GetBusinessClass
                ' Temporary key values are left as they are so the row is added
                If ba.MonitorAreaId < 0 Then
                    ' Do nothing
                Else
                    ' Rows that were already saved get their current key copied as the original
                    ' key so the service updates the existing record; rows with a negative
                    ' temporary id keep it and are sent as new rows.
                    CopyCurrentKeyToOriginalKey(ba)
                End If
                thingsToSave.Add(ba)
            End If
        Next

        'set up deleted object(s) so they get deleted
        For Each DeletedRow As dsMonitorArea.MonitorAreaRow In mDeleted.MonitorArea.Rows
            ' Each deleted row is added to the collection and then marked with Delete at the index
            ' Add returned, so the same save call removes it.
            bb = DeletedRow.GetBusinessClass
            CopyCurrentKeyToOriginalKey(bb)
            IndexOfBusinessClass = thingsToSave.Add(bb)
            thingsToSave.Delete(IndexOfBusinessClass)
        Next
        ' All inserts, updates and deletions go in one call. If it throws, the exception reaches
        ' btnOK_Click, so AcceptChanges is skipped and the form stays open.
        Instance.VendorServicesAgent.SaveMonitorAreas(thingsToSave)
    End Sub

    Private Sub Verify()
        ' Counts missing Description and missing Sort Value cells in the rows that are not blank.
        ' It adds at most one rule per field, with a plural label when more than one cell is
        ' missing, and throws FormVerificationException so that btnOK_Click stops before saving.
        Dim EmptyDescriptionCount As Integer = 0
        Dim EmptySortValueCount As Integer = 0
        Dim firstEmptyCell As DataGridViewTextBoxCell = Nothing

        ClearHalo()
        ' mRulesBroken and the halo are cleared first so that rules from an earlier attempt do not
        ' carry over.
        mRulesBroken.Clear()

        'count missing required fields
        For Each row As DataGridViewRow In dgv.Rows
            If RowIsBlank(row) Then
                Continue For
            End If
            If row.Cells(dgvCols.Description).FormattedValue.trim = "" Then
                EmptyDescriptionCount += 1
                If firstEmptyCell Is Nothing Then
                    firstEmptyCell = row.Cells(dgvCols.Description)
                End If
            End If
            If row.Cells(dgvCols.SortValue).FormattedValue.trim = "" Then
                EmptySortValueCount += 1
                If firstEmptyCell Is Nothing Then
                    ' When a sort value is missing, the focus target is still that row's
                    ' Description cell.
                    firstEmptyCell = row.Cells(dgvCols.Description)
                End If
            End If
        Next

        'add rules
        If EmptyDescriptionCount > 0 OrElse EmptySortValueCount > 0 Then
            If EmptyDescriptionCount = 1 Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldIsMissing, dgv.Tag, , , dgvCols.Description)
            ElseIf EmptyDescriptionCount > 1 Then
                ' Two or more rows without a description produce the single label "Descriptions".
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldIsMissing, dgv.Tag, , , dgvCols.Description & "s")
            End If
            If EmptySortValueCount = 1 Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldIsMissing, dgv.Tag, , , "Sort Value")
            ElseIf EmptySortValueCount > 1 Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldIsMissing, dgv.Tag, , , "Sort Values")
            End If
        End If

        If mRulesBroken IsNot Nothing AndAlso mRulesBroken.Count > 0 Then
            If firstEmptyCell IsNot Nothing Then
                dgv.CurrentCell = firstEmptyCell
                dgv.BeginEdit(True)
            End If
            Throw New FormVerificationException(mRulesBroken)
        End If
    End Sub

    Private Function RowIsBlank(ByVal R As DataGridViewRow) As Boolean
        ' A row with a positive, saved id is never blank. A new row counts as blank when its
        ' description and violation type are empty and Active is unchecked, even if its sort value
        ' is filled in.
        If R.Cells(dgvCols.MonitorAreaID).Value > 0 Then
            Return False
        End If
        If R.Cells(dgvCols.Description).FormattedValue.trim <> "" Then
            Return False
        End If
        If R.Cells(dgvCols.ViolationType).FormattedValue.trim <> "" Then
            Return False
        End If
        If R.Cells(dgvCols.Active).FormattedValue = True Then
            Return False
        Else
            Return True
        End If
    End Function

    'Add a new row to the bottom of the Grid if the current current one has data 
    Private Sub AddNewDataRowIfNeeded()
        ' Returns early when any row already has an empty description and violation type and
        ' Active unchecked, so at most one such entry row is added by this method.
        For Each row As DataGridViewRow In dgv.Rows
            If row.Cells(dgvCols.Description).FormattedValue = "" AndAlso row.Cells(dgvCols.ViolationType).FormattedValue = "" AndAlso row.Cells(dgvCols.Active).FormattedValue = False Then
                Exit Sub
            End If
        Next
        If dgv.Rows.Count > 0 Then
            btnDelete.Enabled = True
        End If
        ' The new row gets a negative temporary id and the next sort value.
        mdsMA.MonitorArea.AddMonitorAreaRow(NextTemporaryMonitorAreaId(), String.Empty, String.Empty, NextSortValue(), "False", String.Empty, "D", "N")
    End Sub

    Private Sub SetCellShadingAndEditing()
        'BRD 9.4.4.3 if permission level "Master" or "Data"
        Static disabledCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        ' The Static style object is created once per form instance and reused by each later call,
        ' including the one after every sort.
        disabledCellStyle.BackColor = Drawing.Color.Gainsboro
        Select Case mPermissionLevel
            Case AccessLevelTypeEnum.Data
                ' Data users cannot change any saved row, only rows they added since the form
                ' opened.
                For Each row As DataGridViewRow In dgv.Rows
                    If row.Cells(dgvCols.MonitorAreaID).Value > 0 Then
                        row.ReadOnly = True
                        row.DefaultCellStyle = disabledCellStyle
                    End If
                Next
            Case AccessLevelTypeEnum.Master
                For Each row As DataGridViewRow In dgv.Rows
                    ' Master users can edit everything except the Description of rows whose Used
                    ' flag is "Y".
                    If row.Cells(dgvCols.Used).Value = "Y" Then
                        'These lines have to be up here (explicitly) for 'read-only' mode to work
                        row.Cells(dgvCols.Description).ReadOnly = True
                        row.Cells(dgvCols.Description).Style = disabledCellStyle
                    End If
                Next
        End Select
    End Sub

    Private Function NextSortValue() As Integer
        Dim SortValueMax As Integer = 0
        Dim mc As dsMonitorArea.MonitorAreaRow

        ' Takes the largest non-null SortValue in the table and adds one. An empty table gives 1,
        ' and values 3 and 7 give 8.
        For Each mc In mdsMA.MonitorArea.Rows
            If mc IsNot Nothing AndAlso mc.IsSortValueNull = False AndAlso mc.SortValue > SortValueMax Then
                SortValueMax = mc.SortValue
            End If
        Next

        Return SortValueMax + 1
    End Function


#End Region

#Region "Validate row/Cell   "

    Private Sub DeleteRow(ByRef row As dsMonitorArea.MonitorAreaRow)
        ' Only rows that were already saved need a deletion sent, so only those are copied before
        ' the row leaves mdsMA.
        If row.MonitorAreaID > 0 Then
            mDeleted.MonitorArea.ImportRow(row)
        End If

        mdsMA.MonitorArea.RemoveMonitorAreaRow(row)
        ' The button is disabled when at most one grid row is left after the removal.
        If dgv.Rows.Count <= 1 Then
            btnDelete.Enabled = False
        End If
    End Sub

    Private Function HasChanges() As Boolean
        'see if a row was removed
        If mDeleted.MonitorArea.Rows.Count > 0 Then
            Return True
        End If

        'see if anything was added, changed, or deleted
        Dim dtC As dsMonitorArea.MonitorAreaDataTable
        dtC = CType(mdsMA.MonitorArea.GetChanges, dsMonitorArea.MonitorAreaDataTable)
        ' GetChanges returns Nothing when no row changed since the AcceptChanges in Initialize or
        ' in the last save.
        If dtC Is Nothing Then
            Return False
        End If

        'see if anything was added in the user interface
        If dtC.Rows.Count > 1 Then
            Return True
        End If

        'see if a new row was added in the user interface but no edit commited
        For Each row As dsMonitorArea.MonitorAreaRow In dtC.Rows
            ' The single changed row counts only if it has a description, a violation type or a
            ' saved id. When the user opens the form and does nothing, the only change is the
            ' blank row with id -1, so the result is False.
            If row.Description <> "" Then
                Return True
            End If
            If row.ViewVtId <> "" Then
                Return True
            End If
            If row.MonitorAreaID > 0 Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub ValidateCell(ByRef e As DataGridViewCellEventArgs)
        'validate cell at current location
        Select Case e.ColumnIndex
            ' The typed text is first reduced to a number, so UnduplicateSortValue compares
            ' integers. Every cell edit then makes sure an entry row exists.
            Case dgv.Columns(dgvCols.SortValue).Index
                ValidateSortValueAsNumber(e.RowIndex)
                UnduplicateSortValue(e.RowIndex)
        End Select

        AddNewDataRowIfNeeded()
    End Sub

    Private Sub ValidateRow(ByRef e As DataGridViewCellCancelEventArgs)
        Try
            If dgv.Rows.Count = 0 Then
                'nothing to validate
                Exit Sub
            End If
            Dim DataGridViewRow1 As DataGridViewRow = dgv.Rows(e.RowIndex)

            'don't validate row that has not been entered yet
            If DataGridViewRow1.Cells(dgvCols.Description).FormattedValue = "" AndAlso _
               DataGridViewRow1.Cells(dgvCols.ViolationType).FormattedValue = "" AndAlso _
               DataGridViewRow1.Cells(dgvCols.Active).FormattedValue = False AndAlso _
               DataGridViewRow1.Cells(dgvCols.MonitorAreaID).Value < 0 Then
                Exit Sub
            End If

            If DataGridViewRow1.Cells(dgvCols.Description).FormattedValue = "" Then
                ShowMessage(MsgType.DescriptionMissing)
                ' Cancelling keeps the user on this row and opens its Description cell for
                ' editing; the sort value below is still cleaned.
                e.Cancel = True
                dgv.CurrentCell = DataGridViewRow1.Cells(dgvCols.Description)
                dgv.BeginEdit(True)
            End If

            ValidateSortValueAsNumber(e.RowIndex)
            Exit Sub
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub ValidateSortValueAsNumber(ByVal RowIndex As Integer)
        ' EditedFormattedValue is the text as typed, not yet committed to the cell.
        Dim tempString As String = dgv.Rows(RowIndex).Cells(dgvCols.SortValue).EditedFormattedValue
        Select Case True
            ' Any text that parses as an Integer is kept unchanged, including a leading minus such
            ' as "-5".
            Case Integer.TryParse(tempString, 0)
                Exit Sub
            Case Else
                Dim newString As String = ""
                Dim thisChar As String
                Dim result As Integer = 0

                ' Otherwise only the digit characters are kept; for example, "1a2" becomes "12".
                For i As Integer = 0 To tempString.Length - 1
                    thisChar = tempString.Chars(i).ToString
                    Select Case True
                        Case Integer.TryParse(thisChar, result) AndAlso thisChar <> "-"
                            newString &= thisChar
                        Case Else
                            'skip
                    End Select
                Next
                ' An empty cell gets the next free sort value instead of staying empty.
                If tempString = "" Then
                    newString = NextSortValue().ToString
                End If
                dgv.Rows(RowIndex).Cells(dgvCols.SortValue).Value = newString
        End Select
    End Sub

#End Region

#Region "  Message Box  "

    Private Function ShowMessage(ByVal Type As MsgType) As MsgBoxResult
        Dim TmpDes As String

        Dim widgetResourceManager As New ResourceManager

        ' Message texts are looked up by numeric resource id. Each MessageBox result is cast to
        ' MsgBoxResult, which works because the Yes values of both enums are equal.
        Select Case Type
            Case MsgType.PermissionDenied
                TmpDes = widgetResourceManager.GetString(5091)
                ' The "{Control Label}" placeholder in the resource text is filled with the name
                ' of this list.
                TmpDes = TmpDes.Replace("{Control Label}", "Monitor Areas")
                Return CType(MessageBox.Show(TmpDes, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation), MsgBoxResult)
            Case MsgType.RowIsInUse
                TmpDes = widgetResourceManager.GetString(10380)
                Return CType(MessageBox.Show(TmpDes, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation), MsgBoxResult)
            Case MsgType.DeleteConfirm
                TmpDes = widgetResourceManager.GetString(10546)
                Return CType(MessageBox.Show(TmpDes, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question), MsgBoxResult)
            Case MsgType.DescriptionMissing
                TmpDes = ResourceManager.GetString(10604, "Description")
                Return CType(MessageBox.Show(TmpDes, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation), MsgBoxResult)
        End Select
    End Function

#End Region

#Region "Buttons and Built-in events   "

    Private Sub frmMonitoringAreas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            ' A failure while loading is reported through HandleException, and the cursor is
            ' restored in every case.
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmMonitoringAreas_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Save edits if the form is closing because of the Close command
        Try
            ' Only a close whose DialogResult is still Cancel gets the save prompt. btnOK_Click
            ' sets OK before it calls Close, so its own close skips the prompt.
            If DialogResult = System.Windows.Forms.DialogResult.Cancel Then
                'try to end edits so we might be able to save
                Try
                    If dgv.CurrentCell IsNot Nothing AndAlso dgv.IsCurrentRowDirty Then
                        ' The pending cell edit is committed so that HasChanges can see it.
                        Dim Save As Boolean = dgv.EndEdit(DataGridViewDataErrorContexts.Commit)
                    End If
                    Dim rowNumber As Integer = dgv.CurrentCellAddress.Y
                    ' Moving the current cell to another row makes the grid validate and commit
                    ' the row being left. Row 0 moves to row 1 when there is more than one row,
                    ' and any other row moves to row 0. Errors here are ignored so the prompt
                    ' still appears.
                    If rowNumber = 0 And dgv.Rows.Count > 1 Then
                        rowNumber = 1
                    Else
                        If rowNumber > 0 Then
                            rowNumber = 0
                        End If

                    End If
                    dgv.CurrentCell = dgv.Rows(rowNumber).Cells(dgv.CurrentCellAddress.X)
                Catch ex As Exception
                End Try

                If HasChanges() Then
                    ' OkCancel (1) OR AbortRetryIgnore (2) gives 3, the YesNoCancel style, so the
                    ' box offers Yes, No and Cancel.
                    Select Case MsgBox("Do you want to save your changes?", MsgBoxStyle.Question Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel, Me.Text)
                        Case MsgBoxResult.No
                            'do nothing
                        Case MsgBoxResult.Cancel
                            e.Cancel = True
                        Case MsgBoxResult.Yes
                            Cursor = Cursors.WaitCursor
                            ' If the save fails, btnOK_Click never sets DialogResult to OK, so the
                            ' close is cancelled and the user's edits stay on screen.
                            btnOK_Click(Nothing, Nothing)
                            If DialogResult <> System.Windows.Forms.DialogResult.OK Then
                                e.Cancel = True
                            End If
                    End Select
                End If
            End If
        Catch ex As Exception
            ' Any other error keeps the form open rather than discarding the edits.
            e.Cancel = True
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgv_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellEndEdit
        Try
            ValidateCell(e)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgv_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgv.RowValidating
        Try
            ValidateRow(e)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            'nothing to save in read-only mode
            If mPermissionLevel <> AccessLevelTypeEnum.ReadOnly AndAlso mdsMA IsNot Nothing Then
                ' The order matters: gaps are closed first so that Verify and the save see the
                ' final numbers. Verify throws before anything is sent, and AcceptChanges runs
                ' only after a successful save, so HasChanges then reports no changes.
                RemoveSortValueGaps()
                Verify()
                UpdateMonitoringAreaData()
                mdsMA.AcceptChanges()
            End If

            ' ReadOnly users, or a form whose data never loaded, still close with OK without
            ' saving.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        ' The lookup runs outside the Try, so it is not covered by this method's handler.
        Dim row As dsMonitorArea.MonitorAreaRow = GetCurrentTableRow()
        If row Is Nothing Then
            Exit Sub
        End If
        Try
            Select Case mPermissionLevel
                Case AccessLevelTypeEnum.Master
                    ' Master users may delete any row whose Used flag is not "Y".
                    If row.Used = "Y" Then
                        ShowMessage(MsgType.RowIsInUse)
                    Else
                        If ShowMessage(MsgType.DeleteConfirm) = MsgBoxResult.Yes Then
                            DeleteRow(row)
                        End If
                    End If
                Case AccessLevelTypeEnum.Data
                    ' Data users may delete only rows whose Flag is "I"; every other permission
                    ' level is refused.
                    If row.Flag = "I" Then
                        If ShowMessage(MsgType.DeleteConfirm) = MsgBoxResult.Yes Then
                            DeleteRow(row)
                        End If
                    Else
                        ShowMessage(MsgType.PermissionDenied)
                    End If
                Case Else
                    ShowMessage(MsgType.PermissionDenied)
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Focus returns to the grid whether or not the delete went ahead.
            dgv.Focus()
        End Try
    End Sub

    'properly enforce numbers in the sort column
    Private Sub dgvMonitoringAreas_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv.EditingControlShowing
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then
            ' The grid reuses its editing TextBox, so the handler is removed before it is added
            ' again. Without this, each edit would attach one more KeyPress handler. The filter
            ' itself checks which column is being edited.
            Dim editBox As TextBox = DirectCast(e.Control, TextBox)
            RemoveHandler editBox.KeyPress, AddressOf txtEdit_Keypress
            AddHandler editBox.KeyPress, AddressOf txtEdit_Keypress
        End If
    End Sub

    Private Sub txtEdit_Keypress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Me.dgv.CurrentCell.ColumnIndex = Me.dgv.Columns(dgvCols.SortValue).Index Then
            ' Only digits and Backspace can be typed in the sort column, so a minus sign cannot be
            ' entered. Pasted text does not raise KeyPress, so ValidateSortValueAsNumber still
            ' cleans the value.
            If IsNumeric(e.KeyChar.ToString) Or e.KeyChar = ChrW(Keys.Back) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub dgvMonitoringAreas_Sorted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgv.Sorted
        Dim bs As BindingSource = CType(dgv.DataSource, BindingSource)
        Dim dv As DataView = CType(bs.Current, DataRowView).DataView
        'first find the blank row
        Dim blankRow As DataRow = Nothing
        For Each row As DataRow In dv.Table.Rows
            If row.Item(1) = Nothing OrElse row.Item(1) = "" Then
                blankRow = row
                Exit For
            End If
        Next
        'second move any uncomitted rows to a new table
        Dim tempTable As DataTable = dv.Table.Clone
        For Each row As DataGridViewRow In dgv.Rows
            If row.Cells(dgvCols.Description).Value = "" Then
                tempTable.ImportRow(CType(row.DataBoundItem, DataRowView).Row)
            End If
        Next
        'remove any need to update and import into end of dataview
        For Each row As DataRow In tempTable.Rows
            For myInt As Integer = 0 To dv.Table.Rows.Count - 1
                If dv.Table.Rows.Item(myInt).Item("MonitorAreaID") = row.Item("MonitorAreaID") Then
                    dv.Table.Rows.RemoveAt(myInt)
                    Exit For
                End If
            Next
            dv.Table.ImportRow(row)
        Next
        'set the shading etc
        SetCellShadingAndEditing()
    End Sub

    Private Sub dgv_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv.DataError
        Dim tempString As String
        Select Case e.ColumnIndex
            ' Only the sort column gets a message, and only when the edited text is not an
            ' integer. Data errors in other columns are handled here without any message.
            Case dgv.Columns(dgvCols.SortValue).Index
                tempString = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).EditedFormattedValue
                Dim tempInt As Integer = 0
                Select Case True
                    Case Integer.TryParse(tempString, tempInt)
                        'do nothing
                    Case Else
                        MsgBox("The Sort Value must be a valid number.", MsgBoxStyle.OkOnly, Me.Text)
                End Select
        End Select
    End Sub
#End Region

End Class
