' Lets a user map each opening event type to a closing type and an optional closing follow-up,
' then saves those mappings through the vendor service. On load the combo columns are filled from
' dictionary lists filtered by enum values. A DataTable is built with one row per event and
' overlaid with the saved activities, then bound to the grid. Cell edit events keep the follow-up
' cell's lock state, a dirty flag and a per-row error tag current. Save reads those tags through
' Validation, and FormClosing prompts when the dirty flag is set and the dialog result is not OK.
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.Windows.Common
Imports BPDS = DRALENIA.BPDS
Imports WIC.Vendor
Imports System.Data
Imports WIC.ServiceAgents

Public Class frmMaintainClosingTriggerEvents
    Inherits BPDS.Windows.Forms.Form

#Region " Public Methods and Properties "

    ''' <summary>
    ''' Setting the mode reapplies AccessControl at once, so the buttons match even if the mode
    ''' changes after the form has loaded.
    ''' </summary>
    Public Property Mode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mMode = Value
            AccessControl()
        End Set
    End Property

    ''' <summary>
    ''' Holds the highlight color read from or written to OpenCloseFollowupColors.ini; the setter
    ''' only stores the value and repaints nothing.
    ''' </summary>
    Public Property SetColor() As Color
        Get
            Return mColor
        End Get
        Set(ByVal Value As Color)
            mColor = Value
        End Set
    End Property

#End Region

#Region "Private Methods and Properties "

    ''' <summary>
    ''' Edit is the only mode in which CellBeginEdit allows cell edits; Read hides Save.
    ''' </summary>
    Private mMode As WIC.Windows.Common.FormModeTypeEnum
    Private mColor As Color
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mDictionaryListItems As New DictionaryListItems
    ''' <summary>
    ''' EventItems is shared: PopulateEvents fills it and BindGridView creates one table row per
    ''' entry, so it must be filled first.
    ''' </summary>
    Private mVendorCertificationStepsDS As New WIC.Vendor.dsVendorCertificationSteps
    Private dtActivities As New DataTable
    Private EventItems As New List(Of EventItem)
    Private dsActivities As New DataSet
    Private HelpProvider1 As New HelpProvider
    Private mHasChanges As Boolean = False
    ''' <summary>
    ''' Set by Type changes and by edits whose value differs from mPreEditValue; FormClosing reads
    ''' it to decide whether to prompt.
    ''' </summary>
    Private mGridDirty As Boolean = False
    ''' <summary>
    ''' Value of the cell when editing began (Nothing for DBNull), compared in CellEndEdit to detect
    ''' a real change.
    ''' </summary>
    Private mPreEditValue As String = Nothing

    ''' <summary>
    ''' Escape inside the grid goes through Close, so it shares the cancel path and the
    ''' unsaved-changes prompt in FormClosing.
    ''' </summary>
    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvActivities.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    btnClose.PerformClick()
                    e.Handled = True
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: the cell templates are replaced before the columns get their data sources,
    ''' and PopulateEvents must run before BindGridView.
    ''' </summary>
    Private Sub frmActivities_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Files As String
        Try
            dgvActivities.AutoGenerateColumns = False
            ' Sorted by description so every combo list filled from this collection appears
            ' alphabetically.
            mDictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.OpeningClosureType, False, False)
            mDictionaryListItems.Sort("Description", BPDS.DataAccess.SortDirection.ASC)

            For Each column As DataGridViewComboBoxColumn In New DataGridViewComboBoxColumn() {colEvents, colType, colFollowup}
                column.CellTemplate = New WIC.Windows.Common.DataGridViewValueComboBoxCell
            Next
            PopulateEvents()
            PopulateFollowups()
            PopulateType()
            BindGridView()

            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "29100")

            ' A relative path, so it resolves against the process's current directory rather than
            ' the application folder.
            Files = ".\OpenCloseFollowupColors.ini"

            If System.IO.File.Exists(Files) = True Then
                Dim FileContents() As String
                FileContents = System.IO.File.ReadAllLines(Files)
                ' The first line must parse as an integer ARGB value; a parse failure ends in
                ' HandleException, skipping the column setup and AccessControl below.
                Me.SetColor = Color.FromArgb(CInt(FileContents(0)))
            Else
                Me.SetColor = Color.Yellow
            End If

            For Each Column As DataGridViewColumn In dgvActivities.Columns
                Column.SortMode = DataGridViewColumnSortMode.NotSortable
                Column.Resizable = DataGridViewTriState.False
            Next

            ' Called again here so the buttons match a Mode that was set before the form loaded.
            AccessControl()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' In Read mode Save is hidden but may still be triggered as a click, so it just closes the
    ''' form. Otherwise it checks write permission, validates, and sends the whole DataSet to the
    ''' service. A validation exception is caught by HandleException before DialogResult is set,
    ''' which keeps the form open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If Not btnSave.Visible Then
            btnClose.PerformClick()
            Exit Sub

        Else
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.WRITE, WIC.Security.FeatureTypeEnum.CloseOpenTriggerEvents) Then
                Try
                    Validation()

                    ' A DataTable can belong to only one DataSet, so the table is attached once;
                    ' on a later save it already has a DataSet and the Add is skipped.
                    If dtActivities.DataSet Is Nothing Then dsActivities.Tables.Add(dtActivities)

                    WIC.ServiceAgents.ServiceInstance.VendorServices().SaveClosingFollowupActivity(dsActivities)

                    Dim Files As String
                    Files = ".\OpenCloseFollowupColors.ini"

                    ' The color file gets three lines: the color as a signed ARGB integer, the
                    ' current principal's name, and an empty line. Load reads only the first.
                    Dim objwriter As String() = {CStr(mColor.ToArgb), System.Threading.Thread.CurrentPrincipal.Identity.Name, Nothing}
                    System.IO.File.WriteAllLines(Files, objwriter)

                    ' Setting DialogResult on a modal form closes it; FormClosing then skips the
                    ' unsaved-changes prompt because the result is OK.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK


                Catch ex As Exception
                    HandleException(ex, Me.Text)
                Finally
                    Me.Cursor = Cursors.Default
                End Try

                Exit Sub

            Else
                MsgBox("You do not have sufficient permission to edit closing triggers for events. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
            End If

        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'Cancel changes and close window
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Created is checked so changes pushed during data binding at load don't lock cells or mark
    ''' the grid dirty.
    ''' </summary>
    Private Sub dgvActivities_CellValueChanged(ByVal sender As Object, _
                         ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                         Handles dgvActivities.CellValueChanged

        If dgvActivities.Created = False Then
            Exit Sub
        End If

        Try
            Select Case e.ColumnIndex

                Case 1  ' Type

                    ' An Approved row with no follow-up gets its follow-up cell unlocked and white
                    ' so one can be picked. An Approved row that already has a follow-up is left
                    ' as it is.
                    If dgvActivities.CurrentRow.Cells(1).Value = WIC.Vendor.OpeningTypeENum.Approved AndAlso _
                        dgvActivities.CurrentRow.Cells(2).Value Is DBNull.Value Then
                        dgvActivities.CurrentRow.Cells(2).ReadOnly = False
                        dgvActivities.CurrentRow.Cells(2).Style.BackColor = Color.White
                    ElseIf ((Not dgvActivities.CurrentRow.Cells(2).Value Is DBNull.Value Or dgvActivities.CurrentRow.Cells(2).Value Is DBNull.Value) _
                                                     AndAlso dgvActivities.CurrentRow.Cells(1).Value = WIC.Vendor.OpeningTypeENum.Event) _
                                                     Or dgvActivities.CurrentRow.Cells(1).Value = WIC.Vendor.OpeningTypeENum.Disapproved Then
                        dgvActivities.CurrentRow.Cells(2).Value = DBNull.Value
                        dgvActivities.CurrentRow.Cells(2).ReadOnly = True
                        dgvActivities.CurrentRow.Cells(2).Style.BackColor = Color.Gainsboro
                    End If
                    ' Any Type change marks the grid dirty, even when the value selected is the
                    ' same as before.
                    mGridDirty = True
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgvActivities_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvActivities.RowValidating
        Try
            RowValidate()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Records the outcome in the follow-up cell's Tag rather than raising an error, so the row can
    ''' still be left; Validation later counts the tagged rows. It works on CurrentRow, not a row
    ''' index.
    ''' </summary>
    Private Sub RowValidate()
        If dgvActivities.CurrentRow.Cells(1).Value = WIC.Vendor.OpeningTypeENum.Approved AndAlso _
                                      dgvActivities.CurrentRow.Cells(2).Value Is DBNull.Value Then
            dgvActivities.CurrentRow.Cells(2).Tag = "A closing follow-up must be selected"
        Else
            dgvActivities.CurrentRow.Cells(2).Tag = ""
        End If

    End Sub


    ''' <summary>
    ''' Takes the caller's icon so the dialog shows the same icon as the window that opened it.
    ''' </summary>
    Public Sub New(ByVal icon As Drawing.Icon)

        MyBase.New()

        InitializeComponent()

        Me.Icon = icon

    End Sub

#End Region

#Region "Control Handlers"


    ''' <summary>
    ''' Keeps only the dictionary entries whose ExternalID is a defined EventsTypeEnum value. For
    ''' example, entries 3, 7 and 9 with enum values 3 and 9 give two events, and later two grid
    ''' rows.
    ''' </summary>
    Private Sub PopulateEvents()

        Dim EventsFiltered As List(Of Integer) = FilteredEventIDs()

        For Each item As DictionaryListItem In mDictionaryListItems
            If EventsFiltered.Contains(CInt(item.ExternalID)) Then
                EventItems.Add(New EventItem(CInt(item.ExternalID), item.Description))
            End If
        Next

        ' The combo's value is bound to the table's OpeningTypeID column, so every ID in the table
        ' must appear in EventItems or the combo cell cannot show it.
        colEvents.DataSource = EventItems
        colEvents.DataPropertyName = "OpeningTypeID"
        colEvents.DisplayMember = "Description"
        colEvents.ValueMember = "ExternalID"

    End Sub


    ''' <summary>
    ''' Same filtering as PopulateEvents but against FollowupActivitiesTypeEnum. The list is local
    ''' because only the combo column keeps it.
    ''' </summary>
    Private Sub PopulateFollowups()
        Dim AutoEventItems As New List(Of EventItem)
        Dim AutoEventsFiltered As List(Of Integer) = FilteredFollowupIds()

        For Each item As DictionaryListItem In mDictionaryListItems
            If AutoEventsFiltered.Contains(CInt(item.ExternalID)) Then
                AutoEventItems.Add(New EventItem(CInt(item.ExternalID), item.Description))
            End If
        Next

        colFollowup.DataSource = AutoEventItems
        colFollowup.DataPropertyName = "ClosingTypeID"
        colFollowup.DisplayMember = "Description"
        colFollowup.ValueMember = "ExternalID"
    End Sub

    ''' <summary>
    ''' Uses a separate dictionary category with no enum filter, so every entry returned becomes a
    ''' Type choice.
    ''' </summary>
    Private Sub PopulateType()
        Dim TypeItems As New List(Of EventItem)
        Dim DictionaryTypeItems As New DictionaryListItems

        DictionaryTypeItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.OpeningProgramClosureType, True, False)

        For Each item As DictionaryListItem In DictionaryTypeItems
            TypeItems.Add(New EventItem(CInt(item.ExternalID), item.Description))
        Next

        colType.DataSource = TypeItems
        colType.DataPropertyName = "Type"
        colType.DisplayMember = "Description"
        colType.ValueMember = "ExternalID"
    End Sub


    ''' <summary>
    ''' Builds a rule list and, if it is not empty, throws FormVerificationException, which the
    ''' caller relies on to stop the save. Rows are selected by the Tag set in RowValidate, not by
    ''' re-checking Type.
    ''' </summary>
    Private Sub Validation()
        Dim FormRules As BPDS.Rules
        Dim rm As ResourceManager = New ResourceManager()
        Dim Counter As Integer

        MyBase.Cursor = Cursors.WaitCursor

        FormRules = New BPDS.Rules
        FormRules.Clear()

        ClearHalo()
        dgvActivities.ClearHalo()

        Dim SourceMsg As String = Nothing
        Dim SourceControl As DataGridViewCell = Nothing

        Dim msg As String = rm.GetString(10024).Replace("{Control Label}", "Closing Follow-up")

        Try
            If dgvActivities.Rows.Count() > 0 Then


                For Each row As DataGridViewRow In dgvActivities.Rows
                    ' A Tag that was never set is Nothing, which VB treats as equal to
                    ' String.Empty, so untouched rows are skipped.
                    If Not (row.Cells(2).Tag = String.Empty) Then
                        SourceControl = row.Cells(2)
                        If Not SourceControl Is Nothing Then
                            If String.IsNullOrEmpty("" & SourceControl.Value) OrElse SourceControl.Value = "0" Then
                                ' The IndexOf guard adds the message only once, so only the first
                                ' offending row gets ErrorText.
                                If FormRules.IndexOf(msg) < 0 Then
                                    FormRules.Add(BPDS.Rule.LevelTypeEnum.Severe, msg, "", "")
                                    row.Cells(2).ErrorText = msg
                                End If
                            End If
                        End If
                        SourceMsg = Trim(dgvActivities.Columns(row.Cells(2).ColumnIndex).HeaderText)
                        Counter = Counter + 1
                    End If

                Next

                ' The per-cell rule list is replaced by one summary rule. One tagged row uses
                ' message 10603 with the column header, and two or more use 10623 with an "s"
                ' added to the header.
                If Counter > 0 Then
                    FormRules = New BPDS.Rules
                    If Counter = 1 Then
                        FormRules.Add(BPDS.Rule.LevelTypeEnum.Severe, ResourceManager.GetString(10603, SourceMsg), "", "")
                    ElseIf Counter > 1 Then
                        FormRules.Add(BPDS.Rule.LevelTypeEnum.Severe, ResourceManager.GetString(10623, SourceMsg & "s"), "", "")
                    End If
                End If

            End If

        Catch ex As Exception
            ' Unexpected errors become rules too, so the Finally block still throws
            ' FormVerificationException instead of the raw exception.
            FormRules.Add(BPDS.Rule.LevelTypeEnum.Severe, ex.Message, "", "")
        Finally
            rm = Nothing
            If FormRules.Count > 0 Then
                Me.Focus()
                Throw New BPDS.FormVerificationException(FormRules)
            Else
                FormRules = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Columns are created in the order OpeningTypeID, Type, ClosingTypeID, and the code below uses
    ''' indexes 0, 1 and 2 for them.
    ''' </summary>
    Private Sub BindGridView()

        dtActivities.Columns.Add("OpeningTypeID")
        dtActivities.Columns.Item("OpeningTypeID").DataType = GetType(System.Int32)

        dtActivities.Columns.Add("Type")
        dtActivities.Columns.Item("Type").DataType = GetType(System.Int32)

        dtActivities.Columns.Add("ClosingTypeID")
        dtActivities.Columns.Item("ClosingTypeID").DataType = GetType(System.Int32)

        For Each item As EventItem In EventItems
            Dim dtRow As DataRow = dtActivities.NewRow()

            dtRow.Item(0) = item.ExternalID
            dtActivities.Rows.Add(dtRow)

        Next

        ' Saved activities are overlaid row by row. For example, a saved entry with Type None and
        ' ClosingTypeID 0 leaves the row Disapproved with a DBNull follow-up.
        Dim ClosingFollowupActivities As ClosingFollowupActivitys = WIC.ServiceAgents.Instance.VendorServicesAgent().GetClosingFollowupActivity()

        For Each R As DataRow In dtActivities.Rows

            ' New rows have DBNull Type, so each row starts as Disapproved unless a saved activity
            ' supplies another type.
            If R.Item(1) Is DBNull.Value Then
                R.Item(1) = OpeningTypeENum.Disapproved
            End If

            For Each Item As ClosingFollowupActivity In ClosingFollowupActivities
                If R.Item(0) = Item.OpeningTypeID Then

                    If Not Item.Type = OpeningTypeENum.None Then
                        R.Item(1) = Item.Type
                    End If

                    ' A stored ClosingTypeID of 0 means no follow-up and is mapped to DBNull,
                    ' which locks the cell below.
                    If Item.ClosingTypeID = 0 Then
                        R.Item(2) = DBNull.Value
                    Else
                        R.Item(2) = Item.ClosingTypeID
                    End If
                End If
            Next

        Next

        dgvActivities.DataSource = dtActivities

        dgvActivities.AllowUserToResizeRows = False
        dgvActivities.AllowUserToResizeColumns = False

        ' Lock state is applied after binding because grid cells exist only once DataSource is
        ' set. The event column is always locked, and the follow-up cell is editable only when it
        ' has a value.
        For Each row As DataGridViewRow In dgvActivities.Rows
            row.Cells(0).ReadOnly = True
            row.Cells(0).Style.BackColor = Color.Gainsboro


            If row.Cells(2).Value Is DBNull.Value Then
                row.Cells(2).ReadOnly = True
                row.Cells(2).Style.BackColor = Color.Gainsboro
            Else
                row.Cells(2).ReadOnly = False
                row.Cells(2).Style.BackColor = Color.White

            End If

        Next

    End Sub


    Private Function FilteredEventIDs() As List(Of Integer)
        ' The Integer() target relies on implicit conversion from the Array returned by GetValues.
        Dim vals() As Integer = System.Enum.GetValues(GetType(EventsTypeEnum))
        Dim Result As List(Of Integer) = vals.ToList()
        Return Result
    End Function

    Private Function FilteredFollowupIds() As List(Of Integer)
        Dim vals() As Integer = System.Enum.GetValues(GetType(FollowupActivitiesTypeEnum))
        Dim Result As List(Of Integer) = vals.ToList()
        Return Result
    End Function

    ''' <summary>
    ''' In Read mode the Close button reads OK and becomes the accept button, so Enter closes the
    ''' form instead of saving.
    ''' </summary>
    Private Sub AccessControl()

        Select Case mMode
            Case FormModeTypeEnum.Read
                btnSave.Visible = False
                btnClose.Text = "OK"
                Me.AcceptButton = btnClose
            Case Else
                btnSave.Visible = True
                btnClose.Text = "Cancel"
                Me.AcceptButton = btnSave
        End Select
    End Sub

    ''' <summary>
    ''' Outside Edit mode the edit is cancelled and a business exception is raised. The pre-edit
    ''' value is recorded for CellEndEdit to compare.
    ''' </summary>
    Private Sub dgvActivities_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvActivities.CellBeginEdit

        Try
            If Mode <> FormModeTypeEnum.Edit Then

                Dim Msg As String = String.Format(mResourceManager.GetString(5109), "edit", "Closing Trigger for Events")
                e.Cancel = True
                RaiseBusinessException(BPDS.Rule.LevelTypeEnum.Severe, Msg, "", "")

            End If

            If IsDBNull(dgvActivities.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                mPreEditValue = Nothing

            Else
                mPreEditValue = dgvActivities.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

            End If

            ' When the follow-up cell is empty and the row's Type cell holds 2, the cell is filled
            ' with the ExternalID of the first follow-up choice.
            If e.ColumnIndex = 2 AndAlso
                IsDBNull(dgvActivities.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) AndAlso
                dgvActivities.Rows(e.RowIndex).Cells(1).Value = 2 Then

                Dim DisapprovedCode As String = colFollowup.Items.Item(0).externalid
                dgvActivities.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = DisapprovedCode

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the grid dirty when the value changed. A cell that is cleared to DBNull counts as a
    ''' change only if it had a value before. RowValidate runs only for non-null values.
    ''' </summary>
    Private Sub dgvActivities_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles dgvActivities.CellEndEdit
        Try
            'If new value is of type DBNull and there was a value (i.e. not null), then set grid dirty
            If IsDBNull(dgvActivities.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                If mPreEditValue IsNot Nothing Then
                    mGridDirty = True
                End If

            Else
                If dgvActivities.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> mPreEditValue Then
                    mGridDirty = True
                End If
                RowValidate()

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Exposed through read-only properties because combo DisplayMember and ValueMember bind to
    ''' properties, not public fields.
    ''' </summary>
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

    ''' <summary>
    ''' Yes cancels the close and runs Save. If Save did not set DialogResult OK (permission or
    ''' validation failure), the form stays open. No closes without saving, and any other answer
    ''' keeps the form open.
    ''' </summary>
    Private Sub frmMaintainClosingTriggerEvents_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Try
            If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then

                If mGridDirty Then
                    Select Case AskSaveChanges(ResourceManager.GetString(10640, Nothing), Me.Text)
                        Case System.Windows.Forms.DialogResult.Yes
                            'Cancel the exit and continue on to edit
                            e.Cancel = True

                            'Simulate the click of the save button
                            btnSave.PerformClick()

                            'exit out of the method if the save was not successfully done
                            If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then
                                Exit Sub
                            End If

                            e.Cancel = False

                        Case System.Windows.Forms.DialogResult.No
                            e.Cancel = False

                        Case Else
                            e.Cancel = True
                    End Select
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' The dialog offers only solid basic colors. A confirmed choice replaces mColor, which reaches
    ''' the colors file only when Save runs.
    ''' </summary>
    Private Sub btnSelectColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectColor.Click

        MyBase.Cursor = Cursors.WaitCursor

        Try
            Dim cdialog As New ColorDialog
            cdialog.Color = mColor
            cdialog.SolidColorOnly = True
            cdialog.AllowFullOpen = False
            cdialog.AnyColor = False
            Dim oldColor As Color

            If cdialog.ShowDialog <> System.Windows.Forms.DialogResult.Cancel AndAlso _
              cdialog.Color <> oldColor Then

                mColor = cdialog.Color

                Dim objwriter(1) As String

                If mColor.IsNamedColor Then
                    objwriter(0) = mColor.ToArgb.ToString & vbTab & mColor.Name

                Else
                    objwriter(0) = mColor.ToArgb.ToString

                End If
            End If

            cdialog.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            MyBase.Cursor = Cursors.Default

        End Try

    End Sub

End Class
