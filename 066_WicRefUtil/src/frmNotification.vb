Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.ServiceAgents

Public Class frmNotification
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ' Grid column names.
    Private Const COL_DELETE As String = "Delete"
    Private Const COL_FLAG As String = "Flag"
    ' Grid header names.
    Private Const HDR_FIRST_NAME As String = "FirstName"
    Private Const COL_ID As String = "NotificationID"
    Private Const HDR_LAST_NAME As String = "LastName"
    Private Const HDR_EMAIL As String = "Email"
    Private Const COL_PROCESS_TYPE As String = "ProcessType"

    ''' <summary>
    ''' Holds the bound dataset; Load creates it, and each successful save gives it a new DataSet.
    ''' </summary>
    Private mEBTNotification As WIC.Vendor.EBTNotification
    ''' <summary>
    ''' Set by any edit, added row or flagged delete, and cleared only after a successful save.
    ''' While it is False, SaveChanges calls no service and closing asks nothing.
    ''' </summary>
    Private mChangesToSave As Boolean
    ''' <summary>
    ''' Supplies the form icon and the validation messages; DataIsValid replaces it with a new
    ''' instance on each run.
    ''' </summary>
    Private mResourceManager As New ResourceManager

#Region " Private Methods "

    ''' <summary>
    ''' Get the MAR notification list from the middle tier
    ''' </summary>
    ''' <returns>A dataset of MAR notifications</returns>
    ''' <remarks></remarks>
    Private Function GetMARNotification() As WIC.Vendor.dsEBTNotification
        Dim ebt As String = String.Empty
        ' The service answers with an XML string, which goes through CheckForException before it
        ' is parsed into the typed dataset.
        ebt = ServiceInstance.VendorServices.GetEBTNotification()

        Dim t As New DataSetTranslator
        t.CheckForException(ebt)

        Dim sr As New IO.StringReader(ebt)
        Dim ds As New WIC.Vendor.dsEBTNotification
        ds.ReadXml(sr)
        Return ds
    End Function

    ''' <summary>
    ''' Populate the grid with notifications
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetNotificationDatasource()
        ' Does nothing while mEBTNotification is Nothing, as when the service call in Load failed.
        If Not mEBTNotification Is Nothing Then
            dgvNotification.DataSource = mEBTNotification.DataSet.EBTNotification
            ' Runs after every bind so the Delete button column comes after the bound columns.
            AddButtonColumn()
        End If
    End Sub

    ''' <summary>
    ''' Get the grid ready for display
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetupGrid()
        Dim email As DataGridViewTextBoxColumn
        Dim flag As DataGridViewTextBoxColumn
        Dim firstName As DataGridViewTextBoxColumn
        Dim lastName As DataGridViewTextBoxColumn

        ' The hidden ID column is what every handler uses to find the matching data row with
        ' FindByNotificationID.
        Dim id As New DataGridViewTextBoxColumn
        id.DataPropertyName = COL_ID
        id.Name = COL_ID
        id.Visible = False
        id.ReadOnly = True
        dgvNotification.Columns.Add(id)

        firstName = New DataGridViewTextBoxColumn
        firstName.DataPropertyName = HDR_FIRST_NAME
        firstName.HeaderText = "First Name"
        firstName.Name = HDR_FIRST_NAME
        firstName.Width = 105
        ' MaxInputLength limits typing only, to 20 characters here and 25 for last name;
        ' DataIsValid does not check lengths.
        firstName.MaxInputLength = 20
        dgvNotification.Columns.Add(firstName)

        lastName = New DataGridViewTextBoxColumn
        lastName.DataPropertyName = HDR_LAST_NAME
        lastName.HeaderText = "Last Name"
        lastName.Name = HDR_LAST_NAME
        lastName.Width = 100
        lastName.MaxInputLength = 25
        dgvNotification.Columns.Add(lastName)

        email = New DataGridViewTextBoxColumn
        email.DataPropertyName = HDR_EMAIL
        email.HeaderText = "E-mail"
        email.Name = HDR_EMAIL
        email.Width = 150
        email.MaxInputLength = 100
        dgvNotification.Columns.Add(email)

        Dim notificationProcessType As New DataGridViewComboBoxColumn
        notificationProcessType.DataPropertyName = COL_PROCESS_TYPE
        notificationProcessType.HeaderText = "Process"
        notificationProcessType.Name = COL_PROCESS_TYPE
        notificationProcessType.Width = 150
        ' The Process choices come from the local cache's NOTIFICATIONPROCESS descriptions. A cell
        ' whose string value is missing from a string-array list is handled in
        ' dgvNotification_DataError.
        notificationProcessType.DataSource = WIC.LocalCache.Dictionary.GetDescriptions("NOTIFICATIONPROCESS", True, False)
        dgvNotification.Columns.Add(notificationProcessType)

        ' The hidden Flag column carries the row's state code. A single space is what CellEndEdit
        ' treats as unchanged, and I, U and D mark inserts, edits and deletes.
        flag = New DataGridViewTextBoxColumn
        flag.DataPropertyName = COL_FLAG
        flag.Name = COL_FLAG
        flag.Visible = False
        flag.ReadOnly = True
        dgvNotification.Columns.Add(flag)
    End Sub

    ''' <summary>
    ''' Save changes made to datsaet
    ''' </summary>
    ''' <returns>True if changes saved successfully, else false</returns>
    ''' <remarks></remarks>
    Private Function SaveChanges() As Boolean
        Dim err As String

        Dim change As Object

        Dim mySuccess As Boolean = True
        err = String.Empty
        change = mEBTNotification.DataSet
        ' With nothing changed, the result stays True, so OK closes without a service call.
        If mChangesToSave Then
            If Verify() Then
                Dim d As New DataSetTranslator
                ' err starts empty, and after WriteXMLResponse has been handed the dataset and
                ' err, err is the string sent to SaveEBTNotification.
                d.WriteXMLResponse(change, err, "", "")
                Dim response As String = ServiceInstance.VendorServices.SaveEBTNotification(err)
                d.CheckForException(response)
                Dim sr As New IO.StringReader(response)
                Dim ds As New WIC.Vendor.dsEBTNotification
                ds.ReadXml(sr)
                ' The service's copy replaces the local one and is rebound, so later edits and
                ' flags start from what the service returned.
                mEBTNotification.DataSet = ds
                SetNotificationDatasource()
                mChangesToSave = False
            Else
                ' A failed check leaves mChangesToSave set, so the form stays open and a later
                ' close still offers to save.
                mySuccess = False
            End If
        End If
        Return mySuccess
    End Function

    ''' <summary>
    ''' Make sure data entered is valid
    ''' </summary>
    ''' <returns>True if valid, else false</returns>
    ''' <remarks></remarks>
    Public Function Verify() As Boolean
        Dim myValid As Boolean = True
        Try
            Dim myErrors As ArrayList = DataIsValid()
            ' Count is used as a Boolean here: any nonzero count means there are errors.
            If myErrors.Count Then
                Dim ErrorList As String = ""
                Dim cnt As Integer = myErrors.Count
                For ctr As Integer = 0 To cnt - 1
                    If ErrorList.Length > 0 Then
                        ErrorList &= vbNewLine
                    End If
                    ErrorList &= myErrors(ctr).ToString
                Next
                ' Clearing DialogResult keeps a modal dialog open when validation fails, even if
                ' the button that started the save carries a result.
                Me.DialogResult = Windows.Forms.DialogResult.None
                MsgBox(ErrorList, CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MsgBoxStyle), Me.Text)
                myValid = False
            End If
        Catch ex As Exception
            ' An exception counts as invalid, so nothing is sent to the service.
            HandleException(ex, Me.Text)
            myValid = False
        End Try
        Return myValid
    End Function

    ''' <summary>
    ''' Validate that data in each cell of the grid is valid
    ''' </summary>
    ''' <returns>A list of errors encountered</returns>
    ''' <remarks></remarks>
    Private Function DataIsValid() As ArrayList
        Dim errors As New ArrayList

        mResourceManager = New ResourceManager
        'For each row in the grid
        Try
            ' Rows without an ID, such as the empty new-row placeholder, and rows flagged D are
            ' skipped, so deleted entries are never validated.
            For Each r As DataGridViewRow In dgvNotification.Rows
                Dim errorText As String
                If Not r.Cells(COL_ID).Value Is Nothing AndAlso Not r.Cells(COL_FLAG).Value.ToString = "D" Then
                    Dim dr As WIC.Vendor.dsEBTNotification.EBTNotificationRow
                    dr = mEBTNotification.DataSet.EBTNotification.FindByNotificationID(Convert.ToInt32(r.Cells(COL_ID).Value))
                    ' A grid row that is missing from the table is copied from its cells into a
                    ' new data row and added, so it is checked and saved with the rest.
                    If dr Is Nothing Then
                        dr = mEBTNotification.DataSet.EBTNotification.NewEBTNotificationRow
                        dr.NotificationID = CInt(r.Cells(COL_ID).Value)
                        dr.FirstName = Utilities.IsItNull(r.Cells(HDR_FIRST_NAME).Value)
                        dr.LastName = Utilities.IsItNull(r.Cells(HDR_LAST_NAME).Value)
                        dr.Email = Utilities.IsItNull(r.Cells(HDR_EMAIL).Value)
                        dr.ProcessType = Utilities.IsItNull(r.Cells(COL_PROCESS_TYPE).Value)
                        dr.Flag = Utilities.IsItNull(r.Cells(COL_FLAG).Value)
                        mEBTNotification.DataSet.EBTNotification.Rows.Add(dr)
                    End If


                    '#First Name#
                    errorText = Nothing
                    If dr.IsFirstNameNull OrElse dr.FirstName.Trim.Length = 0 Then
                        errorText = mResourceManager.GetString(10032).Replace("{Control Label}", "First Name")
                    End If

                    ' Setting ErrorText to Nothing clears a mark left by an earlier run, so each
                    ' run redraws the error icons from the current data.
                    r.Cells(HDR_FIRST_NAME).ErrorText = errorText

                    If Not errorText Is Nothing Then
                        ' Each message is listed once however many rows share it. For example,
                        ' three blank first names give one line in the message box, though each of
                        ' those cells keeps its own mark.
                        If errors.IndexOf(errorText) < 0 Then
                            errors.Add(errorText)
                        End If
                    End If

                    '#Last Name#
                    errorText = Nothing
                    If dr.IsLastNameNull OrElse dr.LastName.Trim.Length = 0 Then
                        errorText = mResourceManager.GetString(10032).Replace("{Control Label}", "Last Name")
                    End If

                    r.Cells(HDR_LAST_NAME).ErrorText = errorText

                    If Not errorText Is Nothing Then
                        If errors.IndexOf(errorText) < 0 Then
                            errors.Add(errorText)
                        End If
                    End If

                    '#Email#
                    errorText = Nothing
                    ' A blank e-mail gets the required-field message, and only a non-blank one is
                    ' tested for format, so a cell never carries both messages.
                    If dr.IsEmailNull OrElse dr.Email.Trim.Length = 0 Then
                        errorText = mResourceManager.GetString(10032).Replace("{Control Label}", "E-mail")
                    ElseIf Not Utilities.IsEmailAddressValid(dr.Email) Then
                        ' Message 10507 has the text Email replaced with E-mail, unlike 10032,
                        ' whose {Control Label} placeholder is replaced.
                        errorText = mResourceManager.GetString(10507).Replace(HDR_EMAIL, "E-mail")
                    End If

                    r.Cells(HDR_EMAIL).ErrorText = errorText

                    If Not errorText Is Nothing Then
                        If errors.IndexOf(errorText) < 0 Then
                            errors.Add(errorText)
                        End If
                    End If

                    '#Process Type#
                    errorText = Nothing
                    If dr.IsProcessTypeNull OrElse dr.ProcessType.Trim.Length = 0 Then
                        errorText = "An entry is required for Process."
                    End If

                    r.Cells(COL_PROCESS_TYPE).ErrorText = errorText

                    If errorText <> Nothing Then
                        If errors.IndexOf(errorText) < 0 Then
                            errors.Add(errorText)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            ' Errors propagate to Verify, which reports them and returns False.
            Throw
        End Try

        Return errors
    End Function

    ''' <summary>
    ''' Add a delete button to the grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddButtonColumn()
        ' SetupGrid adds six columns, so a count of seven means a Delete column from an earlier
        ' bind is present. It is removed so that rebinding after a save still leaves exactly one
        ' Delete column, placed last.
        If dgvNotification.Columns.Count = 7 Then
            dgvNotification.Columns.Remove(dgvNotification.Columns(COL_DELETE))
        End If

        Dim b As New DataGridViewButtonColumn()
        With b
            .HeaderText = ""
            .Name = COL_DELETE
            .Text = COL_DELETE
            .DefaultCellStyle.BackColor = Color.Silver
            .UseColumnTextForButtonValue = True
        End With
        dgvNotification.Columns.Add(b)
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmEBTNotification_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file is found relative to the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        Try
            Icon = mResourceManager.GetIcon(4127)
            ' SetupGrid must run before the bind, because the bound columns and AddButtonColumn's
            ' count of seven both depend on the six columns it adds. A failed load is reported and
            ' the form still opens, with mEBTNotification left Nothing.
            mEBTNotification = New WIC.Vendor.EBTNotification(GetMARNotification)
            SetupGrid()
            SetNotificationDatasource()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Closing raises FormClosing, which offers to save any pending changes.
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Delete a row from the data grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DeleteCurrentRow()
        Try
            Dim myRowID As Object
            myRowID = dgvNotification.CurrentRow.Cells(COL_ID).Value

            ' A row whose ID is DBNull has nothing to delete.
            If IsDBNull(myRowID) Then Exit Sub
            Dim id As Integer
            id = CInt(myRowID)

            If MsgBoxResult.Yes <> MsgBox("Are you sure you want to delete the selected notification row?", MsgBoxStyle.YesNo, "Delete Row") Then
                Exit Sub
            End If

            Dim dr As WIC.Vendor.dsEBTNotification.EBTNotificationRow
            dr = mEBTNotification.DataSet.EBTNotification.FindByNotificationID(id)

            ' A row that never reached the table is only removed from the grid. Nothing is sent
            ' for it, and mChangesToSave is not set.
            If dr Is Nothing Then
                dgvNotification.Rows.Remove(dgvNotification.CurrentRow)
                Exit Sub
            Else
                ' A row in the table is flagged D in both the data row and the grid cell rather
                ' than removed, so the dataset sent on save still holds it.
                dr.Flag = "D"
                dgvNotification.CurrentRow.Cells(COL_FLAG).Value = "D"
                ' Mono refuses to hide the row at the currency manager's position whatever the current cell, and the
                ' position is always one of the list's rows (with every row marked D, one stayed): the rows marked D leave
                ' the table's view by their IDs instead; they stay in the table, which is saved.
                With mEBTNotification.DataSet.EBTNotification
                    ' For example, with IDs 3 and 7 flagged, the filter is NotificationID NOT IN
                    ' (3,7). The row just flagged is always in the Select result, so the list is
                    ' never empty.
                    .DefaultView.RowFilter = "NotificationID NOT IN (" & String.Join(",", Array.ConvertAll(.Select("Flag = 'D'"), Function(marked) marked("NotificationID").ToString())) & ")"
                End With
                'hide all rows that ar marked for delete
                For Each row As DataGridViewRow In dgvNotification.Rows
                    If Not row.Cells(COL_ID).Value Is Nothing AndAlso row.Cells(COL_FLAG).Value.ToString = "D" Then
                        ' Clearing the current cell first lets a row that held it be hidden.
                        dgvNotification.CurrentCell = Nothing
                        row.Visible = False
                    End If
                Next
            End If
            mChangesToSave = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Handle a cell click
    ''' </summary>
    ''' <param name="sender">The object calling this method</param>
    ''' <param name="e">The event arguments</param>
    ''' <remarks></remarks>
    Private Sub dgvNotification_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNotification.CellClick
        ' A RowIndex of -1 is the header row, so clicking the Delete header does nothing.
        If e.RowIndex >= 0 AndAlso (e.ColumnIndex = dgvNotification.Columns(COL_DELETE).Index) Then
            DeleteCurrentRow()
        End If
    End Sub

    Private Sub dgvNotification_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNotification.CellEndEdit
        Try
            Dim cId As System.Windows.Forms.DataGridViewCell
            cId = dgvNotification.CurrentRow.Cells(COL_ID)
            ' Edits on a row that has no ID yet leave the flags and mChangesToSave untouched.
            If cId.Value Is Nothing Then Exit Sub
            If IsDBNull(cId.Value) Then Exit Sub
            If cId.ToString.Trim.Length = 0 Then Exit Sub

            Dim myId As Integer
            myId = CInt(cId.Value)

            Dim dr As WIC.Vendor.dsEBTNotification.EBTNotificationRow
            dr = mEBTNotification.DataSet.EBTNotification.FindByNotificationID(myId)
            If Not dr Is Nothing Then
                If dr.Flag = " " Then dr.Flag = "U"
            End If

            ' Set even when the ID is not yet in the table.
            mChangesToSave = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvNotification_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvNotification.DataError
        ' Only formatting errors on combo cells are acted on. When such a cell holds a string that
        ' is not in its string-array list, the value is put first in that cell's own list so it
        ' can be shown; this handler leaves other errors alone.
        If (e.Context And DataGridViewDataErrorContexts.Formatting) <> 0 Then
            If TypeOf sender Is DataGridView Then
                Dim dataGridView As DataGridView = CType(sender, DataGridView)
                If TypeOf dataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex) Is DataGridViewComboBoxCell Then
                    Dim comboBoxCell As DataGridViewComboBoxCell = _
                    CType(dataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewComboBoxCell)
                    If TypeOf comboBoxCell.Value Is String Then
                        Dim value As String = CStr(comboBoxCell.Value)
                        If TypeOf comboBoxCell.DataSource Is String() Then
                            Dim stringList As New List(Of String)(CType(comboBoxCell.DataSource, String()))
                            stringList.Insert(0, value)
                            comboBoxCell.DataSource = stringList.ToArray()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub dgvNotification_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvNotification.EditingControlShowing
        If TypeOf e.Control Is TextBox Then
            ' The editing TextBox can be reused across cells, so removing the handler first keeps
            ' only one KeyPress handler attached.
            RemoveHandler e.Control.KeyPress, AddressOf dgvNotificationCellKeyPress
            AddHandler e.Control.KeyPress, AddressOf dgvNotificationCellKeyPress
        ElseIf TypeOf e.Control Is ComboBox Then
            Dim value As Object = CType(sender, DataGridView).CurrentCell.Value
            If value Is Nothing OrElse IsDBNull(value) Then
                ' With no value in the cell, the editing combo is cleared so it does not show an
                ' item the cell does not hold.
                CType(e.Control, ComboBox).SelectedItem = Nothing
            End If
        End If
    End Sub

    Private Sub dgvNotificationCellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If dgvNotification.CurrentCell.ColumnIndex = dgvNotification.Columns(HDR_FIRST_NAME).Index Or _
           dgvNotification.CurrentCell.ColumnIndex = dgvNotification.Columns(HDR_LAST_NAME).Index Then
            ' In the name columns, a key is rejected unless IsSpecialCharacters or
            ' IsAlphaCharacter accepts its code; in other text columns, such as E-mail, every key
            ' passes.
            e.Handled = Not (Utilities.IsSpecialCharacters(AscW(e.KeyChar)) Or Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
        End If
    End Sub

    Private Sub dgvNotification_UserAddedRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvNotification.UserAddedRow
        Try
            dgvNotification.CurrentRow.Cells(COL_ID).Value = mEBTNotification.GetNextNotificationID
            dgvNotification.CurrentRow.Cells(COL_FLAG).Value = "I"
            mChangesToSave = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' A failed save keeps the form open. On success, DialogResult OK closes a modal
            ' dialog, and because mChangesToSave is now False, FormClosing asks nothing.
            If Not SaveChanges() Then Exit Sub
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmEBTNotification_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If mChangesToSave Then
                If MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    ' Pending cell edits are committed to the bound row first so the save includes
                    ' them.
                    If Not dgvNotification.CurrentCell Is Nothing Then
                        If dgvNotification.IsCurrentRowDirty Then
                            dgvNotification.EndEdit()
                            dgvNotification.BindingContext(dgvNotification.DataSource).EndCurrentEdit()
                        End If
                    End If
                    ' Cancel is set first so that if SaveChanges throws, the close stays
                    ' cancelled; otherwise the form closes only when the save succeeds. Answering
                    ' No closes without saving.
                    e.Cancel = True
                    e.Cancel = Not SaveChanges()
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmEBTNotification_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyData
            Case Keys.Enter
                ' Enter saves through OK when no cell is being edited, and otherwise only commits
                ' the edit; Escape goes through Cancel, so closing still offers to save.
                If Not dgvNotification.IsCurrentCellInEditMode Then
                    btnOK.Focus()
                    btnOK_Click(sender, e)
                Else
                    dgvNotification.EndEdit()
                End If

            Case Keys.Escape
                btnCancel_Click(sender, e)
        End Select
    End Sub

#End Region

End Class
