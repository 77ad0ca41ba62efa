Imports WIC.Windows.Vendor
Imports WIC
Imports WIC.LocalCache
Imports WIC.Common.ResourceManager
Imports WIC.Common.Utilities
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Utilities.Constants
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor

Namespace Global.WIC.Windows.Vendor
Public Class frmVendorCertificationSteps

#Region "Class Properties"

    Private mDictionaryListItems As New DictionaryListItems
    Private mVendorCertificationStepsDS As New dsVendorCertificationSteps
    Private mLastRowFromDatabase As Integer = 0

#End Region

#Region "Private Structures"
    Private Structure EventItem
        Public _ExternalID As Integer
        Public _Description As String


        Public Sub New(ByVal ID As Integer, ByVal EventDescription As String)
            _ExternalID = ID
            _Description = EventDescription
        End Sub

        Public ReadOnly Property ExternalID() As Integer
            Get
                Return _ExternalID
            End Get
        End Property


        Public ReadOnly Property Description() As String
            Get
                Return _Description
            End Get
        End Property

    End Structure

#End Region

#Region "Form Events"

    Private Sub frmActivities_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Icon = WIC.Common.ResourceManager.Icons(IconResourceLocatorTypeEnum.VendorForm)

            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "29700")

            TagControls()
            dgvActivities.AutoGenerateColumns = False


            mDictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.AuthorizationStepEvents, True, False)
            mDictionaryListItems.Sort("SortValue", SortDirection.Ascending)
            PopulateEvents()
            PopulateFollowups()

            Dim dsActivity As DataSet = ServiceAgents.ServiceInstance.VendorServices.GetVendorCertificationSteps

            For table As Integer = 0 To dsActivity.Tables.Count - 1

                dsActivity.Tables(table).TableName = mVendorCertificationStepsDS.Tables(table).TableName
                If mVendorCertificationStepsDS.Tables(table) Is mVendorCertificationStepsDS.CertificationSteps Then
                    dsActivity.Tables(table).DefaultView.Sort = "Priority asc"
                    mVendorCertificationStepsDS.Tables(table).Merge(dsActivity.Tables(table).DefaultView.ToTable)
                Else
                    mVendorCertificationStepsDS.Tables(table).Merge(dsActivity.Tables(table))
                End If
            Next

            mVendorCertificationStepsDS.AcceptChanges()
            dgvActivities.DataSource = mVendorCertificationStepsDS.CertificationSteps

            'for populating the priority numbers
            Dim i As Integer
            For i = 0 To dgvActivities.RowCount - 1
                If Not dgvActivities.Rows(i).IsNewRow Then
                    dgvActivities.Rows(i).Tag = dgvActivities.Rows(i).Cells(colPriority.Name).Value
                End If
            Next

            mLastRowFromDatabase = dgvActivities.RowCount - 1


            'to ensure data grid is in edit mode
            If dgvActivities.Rows.Count > 0 AndAlso dgvActivities.CurrentRow IsNot Nothing Then
                With dgvActivities.CurrentRow()
                    .Selected = True
                    .Cells(0).Selected = True
                    dgvActivities.CurrentCell = .Cells(0)
                    dgvActivities.BeginEdit(True)
                End With
            End If

            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.AuthorizationStepsList) Then
                btnCancel.Text = "Close"
                btnOK.Visible = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    Private Sub dgvActivities_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvActivities.CellClick

        'Do not give an error message if a new row is being clicked
        If e.ColumnIndex = colDelete.Index And e.RowIndex = dgvActivities.RowCount - 1 Then
            Exit Sub
        End If

        ' Do not delete old rows if no permission
        If e.ColumnIndex = colDelete.Index And e.RowIndex < mLastRowFromDatabase And Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Delete, FeatureTypeEnum.AuthorizationStepsList) Then
            MsgBox("You do not have sufficient permission to delete authorization steps entries. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
            btnCancel.Focus()
            Exit Sub
        End If

        ' Do not add new rows if no permission
        If e.RowIndex = dgvActivities.RowCount - 1 And Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.AuthorizationStepsList) Then
            MsgBox("You do not have sufficient permission to add authorization steps entries. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
            btnCancel.Focus()
            Exit Sub
        End If

        ' Do not edit old rows if no permission
        If e.RowIndex < dgvActivities.RowCount - 1 And e.RowIndex < mLastRowFromDatabase And Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.AuthorizationStepsList) Then
            MsgBox("You do not have sufficient permission to edit authorization steps entries. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
            btnCancel.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub dgActivities_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvActivities.CellContentClick

        If e.RowIndex = -1 Then
            Exit Sub
        End If

        If e.ColumnIndex = colDelete.Index Then

            If e.RowIndex < mLastRowFromDatabase And Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Delete, FeatureTypeEnum.AuthorizationStepsList) Then
                ' No need to display message here, because cell click message displayed by dgvActivities_CellClick function above
                Exit Sub
            End If

            If Not dgvActivities.CurrentRow.IsNewRow Then

                If dgvActivities.Rows.Count > e.RowIndex Then
                    If Not IsDBNull(dgvActivities.CurrentRow.Cells(colInUse.Index).Value) AndAlso Boolean.Parse(CStr(dgvActivities.CurrentRow.Cells(colInUse.Index).Value)) Then
                        MsgBox(String.Format(WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.CannotDeleteInUse), "Authorization Step"), MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                    If MsgBox("Are you sure you want to delete the selected Authorization Step?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.No Then
                        Exit Sub
                    Else
                        With dgvActivities
                            Dim i As Integer

                            For i = 0 To dgvActivities.RowCount - 1
                                If Not i = e.RowIndex AndAlso Not dgvActivities.Rows(i).IsNewRow Then
                                    If IsNumeric(dgvActivities.Rows(e.RowIndex).Cells(colPriority.Name).Value) AndAlso _
                                            IsNumeric(dgvActivities.Rows(i).Cells(colPriority.Name).Value) AndAlso _
                                            dgvActivities.Rows(i).Cells(colPriority.Name).Value > dgvActivities.Rows(e.RowIndex).Cells(colPriority.Name).Value Then

                                        dgvActivities.Rows(i).Tag -= 1
                                        dgvActivities.Rows(i).Cells(colPriority.Name).Value -= 1

                                    End If
                                End If

                            Next
                            ' The step leaves its table, and so the grid (Mono's Rows.RemoveAt of a bound row took another
                            ' row out of the grid and left the table as it was); no cell is current meanwhile, as Mono adds
                            ' a blank step where the current cell falls on the new row, and then the first step's is.
                            .CurrentCell = Nothing
                            CType(.Rows(e.RowIndex).DataBoundItem, DataRowView).Delete()
                            If .Rows.Count > 1 Then .CurrentCell = .Rows(0).Cells(e.ColumnIndex)
                        End With
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub dgvActivities_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvActivities.CellValidated

        If e.ColumnIndex = colPriority.Index Then
            If dgvActivities.CurrentRow.IsNewRow Then Exit Sub

            If Not IsNumeric(dgvActivities.CurrentRow.Cells(e.ColumnIndex).Value) Then
                'message will be given when users starts to save items
            Else
                If Not dgvActivities.CurrentRow.Cells(e.ColumnIndex).Value = dgvActivities.Rows(e.RowIndex).Tag Then

                    If Not IsNumeric(dgvActivities.Rows(e.RowIndex).Tag) Then
                        dgvActivities.Rows(e.RowIndex).Tag = dgvActivities.CurrentCell.Value

                        ' no previous value since we have a new row. So row is inserted into the list, not overwritten it.
                        Dim i As Integer
                        For i = 0 To dgvActivities.RowCount - 1
                            If Not dgvActivities.Rows(i).IsNewRow Then
                                If Not i = dgvActivities.CurrentCellAddress.Y AndAlso dgvActivities.Rows(i).Tag >= dgvActivities.CurrentCell.Value Then
                                    dgvActivities.Rows(i).Tag += 1
                                    dgvActivities.Rows(i).Cells(colPriority.Name).Value += 1
                                End If
                            End If
                        Next
                    Else
                        ' priority number is edited
                        If dgvActivities.Rows(e.RowIndex).Tag > dgvActivities.CurrentCell.Value Then

                            Dim i As Integer
                            For i = 0 To dgvActivities.RowCount - 1
                                If Not dgvActivities.Rows(i).IsNewRow Then

                                    If Not i = dgvActivities.CurrentCellAddress.Y AndAlso dgvActivities.Rows(i).Tag >= dgvActivities.CurrentCell.Value AndAlso dgvActivities.Rows(i).Tag < dgvActivities.Rows(e.RowIndex).Tag Then
                                        dgvActivities.Rows(i).Tag += 1
                                        dgvActivities.Rows(i).Cells(colPriority.Name).Value += 1
                                    End If
                                End If
                            Next
                        Else
                            Dim i As Integer
                            For i = 0 To dgvActivities.RowCount - 1
                                If Not dgvActivities.Rows(i).IsNewRow Then

                                    If Not i = dgvActivities.CurrentCellAddress.Y AndAlso dgvActivities.Rows(i).Tag <= dgvActivities.CurrentCell.Value AndAlso dgvActivities.Rows(i).Tag > dgvActivities.Rows(e.RowIndex).Tag Then
                                        dgvActivities.Rows(i).Tag -= 1
                                        dgvActivities.Rows(i).Cells(colPriority.Name).Value -= 1
                                    End If
                                End If
                            Next

                        End If

                        dgvActivities.Rows(e.RowIndex).Tag = dgvActivities.CurrentCell.Value
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub dgvActivities_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvActivities.CellValueChanged
        If Not dgvActivities.Created Then Exit Sub

        Select Case dgvActivities.CurrentCell.OwningColumn.Name
            Case colEvents.Name
                If IsNumeric(dgvActivities.CurrentCell.Value) Then
                    ' In order to keep the binded DataSet in sync with the datasource.
                    ' Since the focus changes from the combobox do not trigger the valueChanged event.
                    If Not IsDBNull(dgvActivities.CurrentRow.Cells(colFollowup.Index).Value) AndAlso Not IsNothing(dgvActivities.CurrentRow.Cells(colFollowup.Index).Value) Then
                        dgvActivities.CurrentRow.Cells(colFollowup.Index).Value = DBNull.Value
                    End If

                End If
            Case colFollowup.Name
                ' In order to keep the binded DataSet in sync with the datasource.
                ' Since the focus changes from the combobox do not trigger the valueChanged event.
                If Not IsDBNull(dgvActivities.CurrentRow.Cells(colEvents.Index).Value) AndAlso Not IsNothing(dgvActivities.CurrentRow.Cells(colEvents.Index).Value) AndAlso IsNumeric(dgvActivities.CurrentCell.Value) Then
                    dgvActivities.CurrentRow.Cells(colEvents.Index).Value = DBNull.Value
                End If


        End Select

    End Sub

    Private Sub dgvActivities_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgvActivities.DataBindingComplete
        For i As Integer = 0 To dgvActivities.RowCount - 1
            If Not dgvActivities.Rows(i).IsNewRow AndAlso dgvActivities.Rows(i).Cells(colInUse.Index).Value = True Then
                dgvActivities.Rows(i).Cells(colCertStep.Index).ReadOnly = True
                dgvActivities.Rows(i).Cells(colEvents.Index).ReadOnly = True
                dgvActivities.Rows(i).Cells(colFollowup.Index).ReadOnly = True

                If CType(dgvActivities.Rows(i).DataBoundItem, DataRowView)(colEvents.Index) = "" AndAlso CType(dgvActivities.Rows(i).DataBoundItem, DataRowView)(colFollowup.Index) = "" Then
                    dgvActivities.Rows(i).Cells(colActive.Index).ReadOnly = True
                    dgvActivities.Rows(i).Cells(colActive.Index).Value = False

                    dgvActivities.Rows(i).Cells(colPriority.Index).ReadOnly = True
                    CType(dgvActivities.Rows(i).DataBoundItem, DataRowView).Row.AcceptChanges()

                End If
            End If
        Next i

    End Sub
    Private Sub dgvActivities_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvActivities.DataError
        'So that no error is displayed when the combo box is cleared
        If e.ColumnIndex = colEvents.Index OrElse e.ColumnIndex = colFollowup.Index Then
            e.Cancel = False
        End If
    End Sub

    Private Sub dgvActivities_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvActivities.DefaultValuesNeeded
        e.Row.Cells(colActive.Name).Value = True
    End Sub

    Private Sub dgvActivities_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgvActivities.EditingControlShowing

        ' attach the KeyPress event to the priority column cells
        RemoveHandler e.Control.KeyPress, AddressOf Priority_KeyPress
        If dgvActivities.CurrentCellAddress.X = colPriority.Index Then
            AddHandler e.Control.KeyPress, AddressOf Priority_KeyPress
        End If

        If TypeOf e.Control Is System.Windows.Forms.ComboBox Then
            If IsDBNull(sender.CurrentCell.Value) OrElse sender.CurrentCell.Value Is Nothing Then
                CType(e.Control, System.Windows.Forms.ComboBox).SelectedIndex = -1
            End If
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.AuthorizationStepsList) Then
                MsgBox(String.Format(WIC.Common.ResourceManager.PermissionStrings(PermissionErrorMessagesTypeEnum.CannotDoThis), "add, edit, or delete", "Authorization Steps"), MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            ' For the case when that it lost the focus with no value entry in the cell.
            If dgvActivities.IsCurrentRowDirty Then
                dgvActivities.EndEdit()

                If dgvActivities.CurrentRow IsNot Nothing AndAlso dgvActivities.CurrentRow.DataBoundItem.IsEdit Then
                    dgvActivities.CurrentRow.DataBoundItem.EndEdit()
                End If
            End If

            Verify()

            ' Get the ordering of the priority and check if there is any gap
            Dim i As Integer
            Dim slist As Collections.SortedList
            slist = New Collections.SortedList
            For i = 0 To dgvActivities.RowCount - 1
                If Not dgvActivities.Rows(i).IsNewRow Then
                    slist.Add(dgvActivities.Rows(i).Cells(colPriority.Index).Value, i)
                End If
            Next

            For i = 0 To slist.Count - 1
                If Not dgvActivities.Rows(slist.GetByIndex(i)).Cells(colPriority.Index).Value = i + 1 Then
                    dgvActivities.Rows(slist.GetByIndex(i)).Cells(colPriority.Index).Value = i + 1
                End If
            Next

            Dim ds As dsVendorCertificationSteps = mVendorCertificationStepsDS.GetChanges()


            If Not IsNothing(ds) Then
                Dim sw As New IO.StringWriter
                ds.WriteXml(sw, XmlWriteMode.DiffGram)
                ServiceAgents.ServiceInstance.VendorServices.SaveVendorCertificationSteps(sw.ToString)
            End If

            DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click


        If dgvActivities.IsCurrentRowDirty Then
            dgvActivities.EndEdit()

            ' to end the row edit mode
            If dgvActivities.CurrentRow IsNot Nothing AndAlso _
                dgvActivities.CurrentRow.DataBoundItem IsNot Nothing AndAlso _
                dgvActivities.CurrentRow.DataBoundItem.IsEdit Then
                dgvActivities.CurrentRow.DataBoundItem.EndEdit()
            End If
        End If

        If IsNothing(mVendorCertificationStepsDS.GetChanges) Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        Else
            Select Case MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Me.Text)
                Case MsgBoxResult.Yes
                    DialogResult = System.Windows.Forms.DialogResult.None
                    Me.btnOK_Click(Nothing, Nothing)
                Case MsgBoxResult.No
                    DialogResult = System.Windows.Forms.DialogResult.Cancel
                Case MsgBoxResult.Cancel
                    DialogResult = System.Windows.Forms.DialogResult.None
            End Select

        End If
    End Sub

    Private Sub Priority_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        e.Handled = Not IsNumericCharacter(AscW(e.KeyChar))
    End Sub

#End Region

#Region "Class Procedures"

    Private Sub TagControls()
        Dim ctl As Control
        For Each ctl In Me.Controls
            TagControls(ctl)
        Next
    End Sub

    Private Sub TagControls(ByVal c As Control)

        ' if the user hasn't already tagged the control with 
        ' something then tag it with the control's name
        If c.Tag = Nothing Then
            c.Tag = c.Name
        End If

        ' recursively tag all of the child controls
        Dim ctl As Control
        For Each ctl In c.Controls
            TagControls(ctl)
        Next
    End Sub

    Private Sub PopulateEvents()
        Dim events As New List(Of EventItem)

        Dim et As Type = GetType(EventsTypeEnum)
        For iCnt As Integer = 0 To mDictionaryListItems.Count - 1
            If [Enum].IsDefined(et, CType(mDictionaryListItems.Item(iCnt).ExternalID, Integer)) Then
                events.Add(New EventItem(CType(mDictionaryListItems.Item(iCnt).ExternalID, Integer), mDictionaryListItems.Item(iCnt).Description))
            End If
        Next
        colEvents.DataSource = events
        colEvents.DataPropertyName = "EventID"
        colEvents.DisplayMember = "Description"
        colEvents.ValueMember = "ExternalID"
    End Sub

    Private Sub PopulateFollowups()
        Dim events As New List(Of EventItem)

        Dim et As Type = GetType(FollowupActivitiesTypeEnum)
        For iCnt As Integer = 0 To mDictionaryListItems.Count - 1
            If [Enum].IsDefined(et, CType(mDictionaryListItems.Item(iCnt).ExternalID, Integer)) Then
                events.Add(New EventItem(CType(mDictionaryListItems.Item(iCnt).ExternalID, Integer), _
                                         mDictionaryListItems.Item(iCnt).Description))
            End If
        Next

        colFollowup.DataSource = events
        colFollowup.DataPropertyName = "FollowupEventID"
        colFollowup.DisplayMember = "Description"
        colFollowup.ValueMember = "ExternalID"
    End Sub
    Private Sub Verify()
        Dim ruleList As New Rules
        Dim required_dut_step, numeric_bsc_step, required_event As Boolean

        For nRow As Integer = 0 To dgvActivities.RowCount - 1

            If dgvActivities.Rows(nRow).IsNewRow Then
                Exit For
            End If

            For nCol As Integer = 0 To dgvActivities.ColumnCount - 1
                If numeric_bsc_step AndAlso Not required_dut_step = False AndAlso Not required_event = False Then
                    Exit For
                End If
                Select Case nCol
                    Case colPriority.Index
                        If Not numeric_bsc_step Then
                            If Not IsNumeric(dgvActivities.Rows(nRow).Cells(nCol).Value) OrElse dgvActivities.Rows(nRow).Cells(nCol).Value <= 0 Then
                                ruleList.Add(Rule.LevelTypeEnum.Error, "The " & colPriority.HeaderText & " must be a positive integer value.", "", dgvActivities.Tag)
                                numeric_bsc_step = True
                            End If
                        End If

                    Case colCertStep.Index
                        If Not required_dut_step Then
                            If IsDBNull(dgvActivities.Rows(nRow).Cells(nCol).Value) OrElse Trim(dgvActivities.Rows(nRow).Cells(nCol).Value).Length = 0 Then
                                ruleList.Add(Rule.LevelTypeEnum.Error, "An entry is required for the " & colCertStep.HeaderText & ".", "", dgvActivities.Tag)
                                required_dut_step = True
                            End If
                        End If

                    Case colEvents.Index
                        If Not required_event Then
                            If Not dgvActivities.Rows(nRow).Cells(colEvents.Index).ReadOnly Then
                                If IsDBNull(dgvActivities.Rows(nRow).Cells(colEvents.Index).Value) OrElse IsNothing(dgvActivities.Rows(nRow).Cells(colEvents.Index).Value) Then
                                    If IsDBNull(dgvActivities.Rows(nRow).Cells(colFollowup.Index).Value) OrElse IsNothing(dgvActivities.Rows(nRow).Cells(colFollowup.Index).Value) Then

                                        ruleList.Add(Rule.LevelTypeEnum.Error, _
                                              "A selection is required for the " & colEvents.HeaderText & " or " & colFollowup.HeaderText & ".", _
                                              "", dgvActivities.Tag)
                                        required_event = True
                                        Continue For
                                    End If
                                End If
                                If Not IsDBNull(dgvActivities.Rows(nRow).Cells(colEvents.Index).Value) AndAlso Not IsNothing(dgvActivities.Rows(nRow).Cells(colEvents.Index).Value) Then
                                    If Not IsDBNull(dgvActivities.Rows(nRow).Cells(colFollowup.Index).Value) AndAlso Not IsNothing(dgvActivities.Rows(nRow).Cells(colFollowup.Index).Value) Then
                                        ruleList.Add(Rule.LevelTypeEnum.Error, _
                                              "Only an " & colEvents.HeaderText & " or only a " & colFollowup.HeaderText & " may be selected.", _
                                              "", dgvActivities.Tag)
                                        required_event = True

                                    End If
                                End If
                            End If
                        End If

                End Select
            Next
            If numeric_bsc_step AndAlso required_dut_step AndAlso required_event Then
                Exit For
            End If
        Next
        If ruleList.Count > 0 Then
            Throw New FormVerificationException(ruleList)
        End If
    End Sub

#End Region

End Class
End Namespace
