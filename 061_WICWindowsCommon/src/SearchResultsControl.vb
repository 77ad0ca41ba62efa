Imports System.ComponentModel

''' <summary>
''' Control for displaying a list of objects from a search.
''' These operations can be performed:
''' When clicked, buttons raise the ButtonClick event with a ButtonClickEnum.
''' 
''' View   - View the selected object
''' Add    - Add a new object
''' Edit   - Edit the selected object
''' Copy   - Copy the selected object to a new object
''' Delete - Delete the selected object
''' AdvancedOptions - Load the Advanced Options form
''' MoveUp - Raise order attribute of the selected object
''' MoveDown - Lower order attribute of the selected object
'''
''' Each action button is enabled/disabled primarily by the row focus
''' of the grid (focus or no focus) and also by:
''' 
'''      Add -    enabled unless CanAddRow() is false
''' AdvancedOptions - enabled only if grid has focus
'''      Copy -   enabled if grid has focus unless CanAddRow() is false
'''      Delete - enabled if grid has focus unless CanDeleteRow() is false
'''               for the current row  
'''      Edit   - enabled if grid has focus unless CanEditRow() is false
'''               for the current row  
'''      View   - enabled only if grid has focus
'''      MoveUp - enabled if currentRow != 0 unless CanMoveRowUp is false
'''      MoveDown - enabled if currentRow != highest unless CanMoveRowDown is false
'''
''' </summary>
''' <remarks>
''' <para>Many business classes support objects of the same type
''' that must be displayed in a collection of some kind.
''' </para> 
''' <para>One feature in particular that businesses request
''' is a means to allow the user to rearrange the collection.
''' </para>
''' <para>Since this same feature is shared across many pages,
''' it made sense to create a standard "SearchResults" user control
''' that all pages could use.
''' </para>
''' </remarks>
Public Class SearchResultsControl
    Inherits WIC.Windows.Common.BaseUserControl
#Region " Properties "
    ''' <summary>
    ''' Name of class or item that is loaded in the grid.
    ''' </summary>
    ''' <remarks>This name is displayed in the confirmation message before
    ''' deleting a record and it displayed if RecordInUse event is raised.
    ''' </remarks>
    <Bindable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overridable Property ItemName() As String
        Get
            ' A null or empty name falls back to "item", so the delete confirmation and the in-use
            ' message always have a noun to show; callers lowercase the result.
            If Not String.IsNullOrEmpty(mItemName) Then
                Return mItemName
            End If
            Return "item"
        End Get
        Set(ByVal Value As String)
            mItemName = Value
        End Set
    End Property

    ''' <summary>
    ''' If requireResults is true
    ''' a broken rule will be triggered if an attempt is made
    ''' to save the form and the grid has zero rows.
    ''' </summary>
    ''' <remarks>
    ''' If not set RequireResults will initialized to the DataBindRequired 
    ''' value set in designer.
    ''' <para>If RequireResults is set to True a broken rule will be triggered
    ''' if an attempt is made to save the form
    ''' but the grid has zero rows 
    ''' </para>
    ''' </remarks>
    ''' <example>
    '''  ucSearchResults.RequireResults
    ''' </example>
    <DefaultValue(False), _
     Bindable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overridable Property RequireResults() As Boolean
        Get
            ' This is the same flag that OnVerifyControls checks, so setting it here is what turns
            ' on the zero-row rule at save time.
            Return Me(dgvResults)
        End Get
        Set(ByVal Value As Boolean)
            Me(dgvResults) = Value
        End Set
    End Property

    <DefaultValue(False), _
     Bindable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overridable Property ShowAddButton() As Boolean
        Get
            ' The index is the column the button occupies in tlpCommandButtons, so each Show
            ' property depends on CommandButtonColumnIndexEnum matching the designer layout.
            Return tlpCommandButtons(CommandButtonColumnIndexEnum.Add)
        End Get
        Set(ByVal Value As Boolean)
            tlpCommandButtons(CommandButtonColumnIndexEnum.Add) = Value
        End Set
    End Property

    ''' <summary>
    ''' Show the Advance Options button
    ''' </summary>
    <DefaultValue(False), _
     Bindable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overridable Property ShowAdvancedOptions() As Boolean
        Get
            Return tlpCommandButtons(CommandButtonColumnIndexEnum.AdvancedOptions)
        End Get
        Set(ByVal Value As Boolean)
            tlpCommandButtons(CommandButtonColumnIndexEnum.AdvancedOptions) = Value
        End Set
    End Property

    <DefaultValue(False), _
     Bindable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
     Public Overridable Property ShowCommandButtons() As Boolean
        Get
            ' Row 1 of tlpLayout is the 38 px command-button strip under the grid.
            Return tlpLayout.RowVisible(RowIndexEnum.CommandButtons)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(RowIndexEnum.CommandButtons) = Value
        End Set
    End Property


    <DefaultValue(False), _
     Bindable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
       Public Overridable Property ShowCopyButton() As Boolean
        Get
            Return tlpCommandButtons(CommandButtonColumnIndexEnum.Copy)
        End Get
        Set(ByVal Value As Boolean)
            tlpCommandButtons(CommandButtonColumnIndexEnum.Copy) = Value
        End Set
    End Property

    <DefaultValue(False), _
     Bindable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overridable Property ShowDeleteButton() As Boolean
        Get
            Return tlpCommandButtons(CommandButtonColumnIndexEnum.Delete)
        End Get
        Set(ByVal Value As Boolean)
            tlpCommandButtons(CommandButtonColumnIndexEnum.Delete) = Value
        End Set
    End Property

    <DefaultValue(False), _
     Bindable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
     Public Overridable Property ShowEditButton() As Boolean
        Get
            Return tlpCommandButtons(CommandButtonColumnIndexEnum.Edit)
        End Get
        Set(ByVal Value As Boolean)
            tlpCommandButtons(CommandButtonColumnIndexEnum.Edit) = Value
        End Set
    End Property

    <DefaultValue(False), _
     Bindable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
     Public Overridable Property ShowMoveButtons() As Boolean
        Get
            ' Column 1 of tlpLayout is the 54 px strip that holds the up and down buttons.
            Return tlpLayout(ColumnIndexEnum.MoveButtons)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout(ColumnIndexEnum.MoveButtons) = Value
        End Set
    End Property

    <DefaultValue(False), _
     Bindable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
   Public Overridable Property ShowViewButton() As Boolean
        Get
            Return tlpCommandButtons(CommandButtonColumnIndexEnum.View)
        End Get
        Set(ByVal Value As Boolean)
            tlpCommandButtons(CommandButtonColumnIndexEnum.View) = Value
        End Set
    End Property
#End Region
#Region " Columns & Rows "
    ''' <summary>
    ''' Columns
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum ColumnIndexEnum
        ''' <summary>
        ''' Must stay equal to the tlpLayout column that holds tlpMoveButtons.
        ''' </summary>
        MoveButtons = 1
    End Enum
    ''' <summary>
    ''' Command Buttons
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum CommandButtonColumnIndexEnum
        ''' <summary>
        ''' These values must match the columns the designer puts each button in: View 0, Add 1,
        ''' Edit 2, Copy 3, Delete 4 and AdvancedOptions 6.
        ''' </summary>
        View = 0
        Add = 1
        Edit = 2
        Copy = 3
        Delete = 4
        ''' <summary>
        ''' Column 5 is the percent-sized spacer that pushes Advanced Options to the right edge, so
        ''' it has no entry and 6 is not a typo for 5.
        ''' </summary>
        AdvancedOptions = 6
    End Enum
    ''' <summary>
    ''' Rows
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum RowIndexEnum
        ''' <summary>
        ''' Must stay equal to the tlpLayout row that holds tlpCommandButtons.
        ''' </summary>
        CommandButtons = 1
    End Enum
#End Region
#Region " Events "
    ''' <summary>
    ''' Can Add Row
    ''' Can add a row with this value
    ''' Default is any value is TRUE
    ''' </summary>
    ''' <remarks></remarks>
    Public Event CanAddRow(ByVal sender As Object, ByRef Value As Boolean)
    ''' <summary>
    ''' Can Delete Row
    ''' Value here is if this row can be deleted
    ''' </summary>
    ''' <remarks></remarks>
    Public Event CanDeleteRow(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean)
    ''' <summary>
    ''' Can Edit Row
    ''' Value here is if this row can be edited
    ''' </summary>
    ''' <remarks></remarks>
    Public Event CanEditRow(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean)
    ''' <summary>
    ''' Can Move Row Up
    ''' Value here is if row can be moved up one row
    ''' This allows the calling program to override the default 
    ''' behavior of the Up Arrow Button
    ''' </summary>
    ''' <remarks></remarks>
    Public Event CanMoveRowUp(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean)
    ''' <summary>
    ''' Can Move Row Down
    ''' Value here is if row can be moved down one row
    ''' This allows the calling program to override the default 
    ''' behavior of the Down Arrow Button
    ''' </summary>
    ''' <remarks></remarks>
    Public Event CanMoveRowDown(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean)
    ''' <summary>
    ''' Was Row added by the user
    ''' Value indicates if the row was added by the user
    ''' or has the user started to edit it 
    ''' </summary>
    ''' <remarks></remarks>
    Public Event RowWasAddedByUser(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean)
    ''' <summary>
    ''' One of the action buttons was clicked
    ''' </summary>
    ''' <remarks></remarks>
    Public Event ButtonClick(ByVal sender As Object, ByVal ButtonClicked As ButtonClickEnum)
    ''' <summary>
    ''' Determine if the row can be deleted or not
    ''' Value here is if this row can be deleted
    ''' </summary>
    ''' <remarks></remarks>
    Public Event RecordInUse(ByVal sender As Object, ByVal RowIndex As Integer, ByRef Value As Boolean)
#End Region
    ''' <summary>
    ''' These values are what ButtonClick handlers receive and are independent of the column indexes
    ''' above, so reordering the layout does not change them.
    ''' </summary>
    Public Enum ButtonClickEnum
        View
        Add
        Edit
        Copy
        Delete
        AdvancedOptions
        MoveUp
        MoveDown
        Advanced = AdvancedOptions
    End Enum
    Private mItemName As String
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Buttons are hidden before the visibility handlers are attached, so this initial hiding
        ' does not run them.
        HideButtons()
        AddHandler tlpCommandButtons.ColumnVisibleChanged, New TableLayoutPanelControl.ColumnVisibleChangedEventHandler(AddressOf tlpCommandButtons_ColumnVisibleChanged)
        AddHandler tlpLayout.RowVisibleChanged, New TableLayoutPanelControl.RowVisibleChangedEventHandler(AddressOf tlpLayout_RowVisibleChanged)
    End Sub
    Public Overrides Sub ClearHalo()
        MyBase.ClearHalo()
        If Not WIC.Common.Utilities.DesignMode(Me) Then
            WIC.Common.Utilities.ClearDataGridView(dgvResults)
        End If
    End Sub
    Protected Overridable Sub HideButtons()
        ShowAddButton = False
        ShowAdvancedOptions = False
        ShowCommandButtons = False
        ShowCopyButton = False
        ShowDeleteButton = False
        ShowDeleteButton = False
        ShowEditButton = False
        ShowMoveButtons = False
        ShowViewButton = False
    End Sub

    Protected Overridable Sub OnButtonClick(ByVal ButtonClicked As ButtonClickEnum)
        RaiseEvent ButtonClick(Me, ButtonClicked)
    End Sub
    ''' <summary>
    ''' With no handler attached, Add is allowed.
    ''' </summary>
    Protected Overridable Function OnCanAddRow() As Boolean
        Dim Value As Boolean = True
        RaiseEvent CanAddRow(Me, Value)
        Return Value
    End Function
    ''' <summary>
    ''' An index outside the grid returns False without raising the event; inside it starts True, so
    ''' a handler can only veto.
    ''' </summary>
    Protected Overridable Function OnCanDeleteRow(ByVal RowIndex As Integer) As Boolean
        Dim Value As Boolean = False
        If 0 <= RowIndex AndAlso RowIndex < dgvResults.Rows.Count Then
            Value = True
            RaiseEvent CanDeleteRow(Me, RowIndex, Value)
        End If
        Return Value
    End Function
    ''' <summary>
    ''' Inside the grid the value starts True when a handler is attached, so the handler must clear it
    ''' for the row to be treated as not in use when Delete is clicked; with no handler it is not in use.
    ''' </summary>
    Protected Overridable Function OnRecordInUse(ByVal Rowindex As Integer) As Boolean
        Dim Value As Boolean = False
        If 0 <= Rowindex AndAlso Rowindex < dgvResults.Rows.Count Then
            Value = RecordInUseEvent IsNot Nothing
            RaiseEvent RecordInUse(Me, Rowindex, Value)
        End If
        Return Value
    End Function
    Protected Overridable Function OnCanEditRow(ByVal RowIndex As Integer) As Boolean
        Dim Value As Boolean = False
        If 0 <= RowIndex AndAlso RowIndex < dgvResults.Rows.Count Then
            Value = True
            RaiseEvent CanEditRow(Me, RowIndex, Value)
        End If
        Return Value
    End Function
    ''' <summary>
    ''' The event is raised only when a next row exists, and the value starts False, so Move Down
    ''' stays disabled unless a handler sets it True. With 3 rows, index 2 gives 3 &lt; 3 and the
    ''' event is not raised.
    ''' </summary>
    Protected Overridable Function OnCanMoveRowDown(ByVal RowIndex As Integer) As Boolean
        Dim Value As Boolean = False
        If (RowIndex + 1) < dgvResults.Rows.Count Then
            RaiseEvent CanMoveRowDown(Me, RowIndex, Value)
        End If
        Return Value
    End Function
    ''' <summary>
    ''' Raised only for index 1 or higher; as with moving down, a handler must set the value True to
    ''' enable the button.
    ''' </summary>
    Protected Overridable Function OnCanMoveRowUp(ByVal RowIndex As Integer) As Boolean
        Dim Value As Boolean = False
        If (RowIndex - 1) >= 0 Then
            RaiseEvent CanMoveRowUp(Me, RowIndex, Value)
        End If
        Return Value
    End Function
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Try
            MyBase.OnLoad(e)

            If Not WIC.Common.Utilities.DesignMode(Me) Then
                ' Sets the initial button state before any grid event has fired.
                OnSelectionChanged(EventArgs.Empty)
                ' Handlers are attached only at run time, so the enable logic and the access
                ' checks never run in the designer.
                AddHandler dgvResults.DataError, AddressOf dgvResults_DataError
                AddHandler dgvResults.SelectionChanged, AddressOf dgvResults_SelectionChanged
                AddHandler dgvResults.RowsAdded, AddressOf dgvResults_RowsAdded
                AddHandler dgvResults.RowsRemoved, AddressOf dgvResults_RowsRemoved
                AddHandler btnAdd.Click, AddressOf btnAdd_Click
                AddHandler btnAdvancedOptions.Click, AddressOf btnAdvancedOptions_Click
                AddHandler btnCopy.Click, AddressOf btnCopy_Click
                AddHandler btnDelete.Click, AddressOf btnDelete_Click
                AddHandler btnEdit.Click, AddressOf btnEdit_Click
                AddHandler btnMoveDown.Click, AddressOf btnMoveDown_Click
                AddHandler btnMoveUp.Click, AddressOf btnMoveUp_Click
                AddHandler btnView.Click, AddressOf btnView_Click

                ' The designer arrows are cleared only at run time so that the images alone show
                ' on the buttons.
                btnMoveUp.Text = String.Empty
                btnMoveDown.Text = String.Empty

                btnMoveUp.Image = ResourceManager.GetImage(22)
                btnMoveDown.Image = ResourceManager.GetImage(21)
            End If

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub
    Protected Overrides Sub OnModeChanged(ByVal e As System.EventArgs)
        Try
            MyBase.OnModeChanged(e)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' No range check is made here; the move handlers pass the row above or below the current one,
    ''' which can be -1 or Rows.Count, so handlers must accept out-of-range indexes.
    ''' </summary>
    Protected Overridable Function OnWasRowAddedByUser(ByVal RowIndex As Integer) As Boolean
        Dim Value As Boolean = False
        RaiseEvent RowWasAddedByUser(Me, RowIndex, Value)
        Return Value
    End Function
    Protected Overridable Sub OnSelectionChanged(ByVal e As System.EventArgs)
        Try

            btnAdd.Enabled = True
            ' Both a selected cell and a current cell are required; when CurrentCell is set,
            ' CurrentRow is set too, so reading its Index is valid.
            If dgvResults.SelectedCells.Count > 0 AndAlso
                dgvResults.CurrentCell IsNot Nothing Then

                Dim rowindex As Integer = dgvResults.CurrentRow.Index

                btnView.Enabled = True
                btnAdd.Enabled = OnCanAddRow()
                ' Copy creates a new row, so it follows whatever CanAddRow decided for Add.
                btnCopy.Enabled = btnAdd.Enabled
                btnDelete.Enabled = OnCanDeleteRow(rowindex)
                btnEdit.Enabled = OnCanEditRow(rowindex)
                btnMoveUp.Enabled = OnCanMoveRowUp(dgvResults.CurrentRow.Index)
                btnMoveDown.Enabled = OnCanMoveRowDown(dgvResults.CurrentRow.Index)
                btnAdvancedOptions.Enabled = True
                '~~~~~~~~~~~~~~~~~~~~
                '~~~~~~~~~~~~~~~~~~~~    Disable buttons if there is no currentcell in dgvResults.
                '~~~~~~~~~~~~~~~~~~~~
            Else
                btnView.Enabled = False
                btnAdd.Enabled = OnCanAddRow()
                btnCopy.Enabled = False
                btnDelete.Enabled = False
                btnEdit.Enabled = False
                btnMoveUp.Enabled = False
                btnMoveDown.Enabled = False
                btnAdvancedOptions.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub
    Private Sub dgvResults_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            OnSelectionChanged(e)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub
    Private Sub dgvResults_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs)
        Try
            ' Adding or removing rows changes which rows count as first or last and whether the
            ' index is in range, so the button state is recomputed even when the selection stays
            ' the same.
            OnSelectionChanged(EventArgs.Empty)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub
    Private Sub dgvResults_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs)
        Try
            OnSelectionChanged(EventArgs.Empty)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub
    Private Sub dgvResults_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        Try
            ' Attaching a DataError handler stops the grid from showing its own error dialog;
            ' errors are reported through HandleException instead.
            HandleException(e.Exception)
        Catch ex As Exception
            ' dont handle data grid errors
        End Try
    End Sub
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SetWaitCursor()
            ' The access check runs before ButtonClick is raised; if it throws, the catch reports
            ' the error and the event is not raised.
            CheckAccess(Security.AccessVerb.Add)
            OnButtonClick(ButtonClickEnum.Add)
        Catch ex As Exception
            HandleException(ex)
            Return
        Finally
            SetDefaultCursor()
        End Try
    End Sub

    Private Sub btnAdvancedOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SetWaitCursor()
            ' Rows the user added in this session need no Update permission; only existing rows
            ' are checked.
            If Not dgvResults.CurrentCell Is Nothing Then
                If Not OnWasRowAddedByUser(dgvResults.CurrentCell.RowIndex) Then
                    CheckAccess(Security.AccessVerb.Update)
                End If
                OnButtonClick(ButtonClickEnum.AdvancedOptions)
            End If

        Catch ex As Exception
            HandleException(ex)
            Return
        Finally
            SetDefaultCursor()
        End Try
    End Sub

    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SetWaitCursor()
            CheckAccess(Security.AccessVerb.Add)
            OnButtonClick(ButtonClickEnum.Copy)
        Catch ex As Exception
            HandleException(ex)
            Return
        Finally
            SetDefaultCursor()
        End Try
    End Sub
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SetWaitCursor()
            ' Order matters: access check, then in-use check, then confirmation. ButtonClick is
            ' raised only after the user answers Yes.
            If Not dgvResults.CurrentCell Is Nothing Then
                If Not OnWasRowAddedByUser(dgvResults.CurrentCell.RowIndex) Then
                    CheckAccess(Security.AccessVerb.Remove)
                End If
                If OnRecordInUse(dgvResults.CurrentCell.RowIndex) Then
                    WIC.Common.ResourceManager.ThrowStandardMessage(10605, ItemName.ToLower)
                End If
                Dim ConfirmDeleteWord As String = WIC.Common.ResourceManager.GetString(10617, WIC.Security.SecurityUtilities.GetAccessVerbString(Security.AccessVerb.Remove).ToLower, ItemName.ToLower)

                If AskQuestion(ConfirmDeleteWord) = MsgBoxResult.Yes Then
                    OnButtonClick(ButtonClickEnum.Delete)
                End If

            End If
        Catch ex As Exception
            HandleException(ex)
            Return
        Finally
            SetDefaultCursor()
        End Try
    End Sub
    Private Sub btnMoveUp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SetWaitCursor()
            If Not dgvResults.CurrentCell Is Nothing Then
                ' Update access is skipped only when both rows in the swap were added by the user;
                ' any existing row involved requires it.
                Dim Current As Boolean = OnWasRowAddedByUser(dgvResults.CurrentCell.RowIndex - 1)
                Dim Prev As Boolean = OnWasRowAddedByUser(dgvResults.CurrentCell.RowIndex)
                If Not Prev OrElse Not Current Then
                    CheckAccess(Security.AccessVerb.Update)
                End If
                OnButtonClick(ButtonClickEnum.MoveUp)
            End If
        Catch ex As Exception
            HandleException(ex)
            Return
        Finally
            SetDefaultCursor()
        End Try

    End Sub
    Private Sub btnMoveDown_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SetWaitCursor()
            If Not dgvResults.CurrentCell Is Nothing Then
                ' As with Move Up, both rows in the swap must be user-added to skip the Update
                ' check.
                Dim NextRow As Boolean = OnWasRowAddedByUser(dgvResults.CurrentCell.RowIndex + 1)
                Dim Current As Boolean = OnWasRowAddedByUser(dgvResults.CurrentCell.RowIndex)
                If Not Current OrElse Not NextRow Then
                    CheckAccess(Security.AccessVerb.Update)
                End If
                OnButtonClick(ButtonClickEnum.MoveDown)
            End If
        Catch ex As Exception
            HandleException(ex)
            Return
        Finally
            SetDefaultCursor()
        End Try

    End Sub
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SetWaitCursor()
            ' Unlike Advanced Options, Edit always checks Update, even for a row the user added.
            CheckAccess(Security.AccessVerb.Update)
            OnButtonClick(ButtonClickEnum.Edit)
        Catch ex As Exception
            HandleException(ex)
            Return
        Finally
            SetDefaultCursor()
        End Try
    End Sub
    Private Sub btnView_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SetWaitCursor()
            CheckAccess(Security.AccessVerb.View)
            OnButtonClick(ButtonClickEnum.View)
        Catch ex As Exception
            HandleException(ex)
            Return
        Finally
            SetDefaultCursor()
        End Try
    End Sub

    Private Sub tlpCommandButtons_ColumnVisibleChanged(ByVal sender As Object, ByVal columnIndex As Integer)
        Try
            ' Recomputes ShowCommandButtons from tlpCommandButtons indexed by the whole
            ' CommandButtonColumnIndexEnum type, so the command row follows the button columns.
            ShowCommandButtons = tlpCommandButtons(GetType(CommandButtonColumnIndexEnum))
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub tlpLayout_RowVisibleChanged(ByVal sender As Object, ByVal rowIndex As Integer)
        Try
            ' Only hiding the command row is pushed down to the button columns; showing the row
            ' leaves each column as it was.
            If Not ShowCommandButtons AndAlso rowIndex = RowIndexEnum.CommandButtons Then
                tlpCommandButtons(GetType(CommandButtonColumnIndexEnum)) = False
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Public Overrides Sub OnVerifyControls(ByVal BrokenRules As DRALENIA.BPDS.Rules)
        ' The error is added only when results are required and the grid has no rows; the grid's
        ' Tag, set to "dgvResults" in the designer, identifies the control the rule belongs to.
        If Me(dgvResults) AndAlso dgvResults.Rows.Count = 0 Then
            Dim Message As String = WIC.Common.ResourceManager.GetString(10633, SecurityItemName)
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, Message, "", CStr(dgvResults.Tag))
        End If
    End Sub

    Private Sub SetWaitCursor()
        ' Without a parent form there is nothing to set, and the click goes on with the cursor
        ' unchanged.
        If Not ParentForm Is Nothing Then
            ParentForm.Cursor = Cursors.WaitCursor
            ' DoEvents lets the cursor change paint before the handler's work; it also lets queued
            ' input run at this point.
            Application.DoEvents()
        End If
    End Sub

    Private Sub SetDefaultCursor()
        If Not ParentForm Is Nothing Then
            ParentForm.Cursor = Cursors.Default
            Application.DoEvents()
        End If
    End Sub

End Class
