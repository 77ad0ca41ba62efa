' Extends the WinForms DataGridView for keyboard editing inside a dialog. Enter commits the edit
' and clicks the form's accept button, Escape cancels the edit or clicks the form's cancel button,
' and Left and Right wrap across row ends and can pass focus out of the grid. The same preview and
' key-down handlers serve the grid and every editing control, and MoveLeft and MoveRight leave
' counters that let KeyDown swallow an arrow press they already acted on. Cells are painted in an
' edit or non-edit color from their ReadOnly state, and cells or rows with ErrorText get a halo
' instead of error icons. Unbound grids are filled from DataTables and business objects by
' reflection through Merge, AddRow and UpdateRow, and a column whose DataPropertyName names
' another column mirrors that column. Exceptions in the overrides go through HandleException to
' the DataError event, and the user-added-row overrides adjust private DataGridView state found by
' reflection.
#Region " Imports "

Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Reflection
Imports System.Windows.Forms
Imports WIC.Common


#End Region

''' <summary>
''' Much of the behaviour rests on shared state. mSuspendPaintCount switches the custom cell
''' painting off, and SuppressDataChanges silences CellValueChanged while the class fills cells
''' itself. mAddingRow and mPressShift carry a user-added row of a bound grid from UserAddedRow
''' through the end of its edit and the mouse press that caused it. Every overridden handler catches
''' its own exceptions and passes them to HandleException, so they reach DataError handlers rather
''' than the caller.
''' </summary>
Public Class EditableDataGridView
    Inherits DataGridView

#Region " Constants "

    ''' <summary>
    ''' Binding flags for the reflection lookups in AddColumns, the business-object Merge and
    ''' UpdateRow.
    ''' </summary>
    Private Class Constants

        ''' <summary>
        ''' IgnoreCase lets a grid column named status match a property Status, and Static admits
        ''' shared properties as well as instance ones, so AddColumns can make columns for both.
        ''' </summary>
        Public Const GetProperty As System.Reflection.BindingFlags = System.Reflection.BindingFlags.IgnoreCase _
                                                                        Or System.Reflection.BindingFlags.Instance _
                                                                        Or System.Reflection.BindingFlags.Static _
                                                                        Or System.Reflection.BindingFlags.Public _
                                                                        Or System.Reflection.BindingFlags.SetProperty

        Public Const SetProperty As System.Reflection.BindingFlags = System.Reflection.BindingFlags.IgnoreCase _
                                                                        Or System.Reflection.BindingFlags.Instance _
                                                                        Or System.Reflection.BindingFlags.Static _
                                                                        Or System.Reflection.BindingFlags.Public _
                                                                        Or System.Reflection.BindingFlags.SetProperty

    End Class

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Background for cells that can be edited. It is read when a column is added and again each
    ''' time a data cell is painted, so a change shows at the next repaint.
    ''' </summary>
    Private mEditColor As Color = SystemColors.Window
    ''' <summary>
    ''' Color of the error halo drawn by OnCellPainting, half transparent (alpha 127) so the cell
    ''' beneath still shows through.
    ''' </summary>
    Private mHaloColor As Color = Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    ''' <summary>
    ''' Halo line width in pixels: the top, bottom and right lines use one pixel more (4 by
    ''' default), and the left line uses exactly this value (3).
    ''' </summary>
    Private mHaloThickness As Single = 3
    ''' <summary>
    ''' Background for cells that cannot be edited; StyleAsReadOnly sets it to the window color so a
    ''' read-only grid looks plain.
    ''' </summary>
    Private mNonEditColor As Color = Color.Gainsboro

    ''' <summary>
    ''' Form buttons captured in OnVisibleChanged and ClickAccept; their Click handlers are attached
    ''' with AddHandler in OnVisibleChanged, not through Handles clauses.
    ''' </summary>
    Private WithEvents mAcceptButton As Button
    Private WithEvents mCancelButton As Button

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Sets the grid up for single-cell keyboard editing: one cell selected at a time, no row
    ''' headers, Tab moving to the next control, and cell error icons off because errors show as a
    ''' halo.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        MyBase.AllowUserToResizeColumns = True
        MyBase.AllowUserToResizeRows = False
        MyBase.AllowUserToOrderColumns = False
        MyBase.DoubleBuffered = True
        MyBase.ForeColor = SystemColors.WindowText
        MyBase.RowHeadersVisible = False
        MyBase.SelectionMode = DataGridViewSelectionMode.CellSelect
        MyBase.MultiSelect = False
        MyBase.ShowCellErrors = False
        MyBase.StandardTab = True

        ' The same two handlers are hooked to each editing control in OnEditingControlShowing, so
        ' Enter, Escape and the arrows act alike whether a cell is being edited or not.
        AddHandler Me.PreviewKeyDown, AddressOf EditableDataGridView_GenericPreviewKeyDown
        AddHandler Me.KeyDown, AddressOf EditableDataGridView_GenericKeyDown
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Read by MoveLeft and MoveRight. When True, an arrow pressed at the grid's first or last cell
    ''' hands focus on through NavigableControlUtil instead of stopping.
    ''' </summary>
    Private mAllowNavigationOut As Boolean = False
    <DefaultValue(False)> _
        <Description("Gets or sets a value indicating whether users can move out of the control by pressing the left or right arrow keys.")> _
        Public Property AllowNavigationOut() As Boolean
        Get
            Return mAllowNavigationOut
        End Get
        Set(ByVal value As Boolean)
            mAllowNavigationOut = value
        End Set
    End Property

    ''' <summary>
    ''' This and the other Shadows or Overloads properties below only pass through to the base
    ''' class, adding their own DefaultValue and Description attributes for the designer.
    ''' </summary>
    <Description("Gets or sets a value indicating whether manual column repositioning is enabled.")> _
    <DefaultValue(False)> _
    Public Shadows Property AllowUserToOrderColumns() As Boolean
        Get
            Return MyBase.AllowUserToOrderColumns
        End Get
        Set(value As Boolean)
            MyBase.AllowUserToOrderColumns = value
        End Set
    End Property

    <Description("Gets or sets a value indicating whether users can resize columns.")> _
    <DefaultValue(False)> _
    Public Shadows Property AllowUserToResizeColumns() As Boolean
        Get
            Return MyBase.AllowUserToResizeColumns
        End Get
        Set(value As Boolean)
            MyBase.AllowUserToResizeColumns = value
        End Set
    End Property

    <Description("Gets or sets a value indicating whether users can resize rows.")> _
    <DefaultValue(False)> _
    Public Shadows Property AllowUserToResizeRows() As Boolean
        Get
            Return MyBase.AllowUserToResizeRows
        End Get
        Set(value As Boolean)
            MyBase.AllowUserToResizeRows = value
        End Set
    End Property

    ''' <summary>
    ''' The setter ignores value and can only turn buffering on, so the grid stays double-buffered
    ''' as the constructor set it.
    ''' </summary>
    <Description("Gets or sets a value indicating whether this control should redraw its surface using a secondary buffer to reduce or prevent flicker.")> _
    <DefaultValue(True)> _
        Protected Overrides Property DoubleBuffered() As Boolean
        Get
            Return MyBase.DoubleBuffered
        End Get
        Set(value As Boolean)
            If Not MyBase.DoubleBuffered Then
                MyBase.DoubleBuffered = True
            End If
        End Set
    End Property

    <DefaultValue(GetType(System.Drawing.Color), "System.Drawing.SystemColors.Window")> _
        <Description("Specifies the background color of a cell while the cell is being edited.")> _
    Public Property EditColor() As Drawing.Color
        Get
            Return mEditColor
        End Get
        Set(ByVal value As Drawing.Color)
            mEditColor = value
        End Set
    End Property

    ''' <summary>
    ''' Requested edit mode. It can differ from MyBase.EditMode, which never receives EditOnEnter.
    ''' </summary>
    Private mEditMode As DataGridViewEditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
    <DefaultValue(GetType(DataGridViewEditMode), "System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2")> _
        <Description("Gets or sets a value indicating how to begin editing a cell.")> _
        Public Shadows Property EditMode() As DataGridViewEditMode
        Get
            Return mEditMode
        End Get
        Set(ByVal value As DataGridViewEditMode)
            mEditMode = value
            ' EditOnEnter is stored here while the base grid gets EditOnKeystrokeOrF2; OnCellEnter
            ' then begins the edit itself whenever this property reads EditOnEnter.
            If mEditMode <> DataGridViewEditMode.EditOnEnter Then
                MyBase.EditMode = mEditMode
            Else
                MyBase.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            End If
        End Set
    End Property

    <Description("Specifies the foreground color of a cell while the cell is not being edited or selected.")> _
    <DefaultValue(GetType(System.Drawing.Color), "System.Drawing.SystemColors.WindowText")> _
    Public Overloads Property ForeColor() As Drawing.Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(value As Drawing.Color)
            MyBase.ForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' Expose the base class's protected scroll bars to callers, for example to read their
    ''' visibility or value.
    ''' </summary>
    Public Shadows ReadOnly Property HorizontalScrollBar() As ScrollBar
        Get
            Return MyBase.HorizontalScrollBar
        End Get
    End Property

    Public Shadows ReadOnly Property VerticalScrollBar() As ScrollBar
        Get
            Return MyBase.VerticalScrollBar
        End Get
    End Property

    ''' <summary>
    ''' The columns, found by name ignoring case as on .NET (Mono matches the case).
    ''' </summary>
    Public Shadows ReadOnly Property Columns() As NamedColumns
        Get
            ' The cast holds because CreateColumnsInstance hands the base class a NamedColumns
            ' when it builds its collection.
            Return DirectCast(MyBase.Columns, NamedColumns)
        End Get
    End Property

    ''' <summary>
    ''' The cell of the column of that name, found ignoring case as on .NET (Mono matches the case), in the row.
    ''' </summary>
    Default Public Overloads Property Item(ByVal columnName As String, ByVal rowIndex As Integer) As DataGridViewCell
        Get
            ' An unknown name makes Columns(columnName) return Nothing, and reading Index on it
            ' then throws NullReferenceException.
            Return MyBase.Item(Me.Columns(columnName).Index, rowIndex)
        End Get
        Set(ByVal value As DataGridViewCell)
            MyBase.Item(Me.Columns(columnName).Index, rowIndex) = value
        End Set
    End Property

    ''' <summary>
    ''' Called by the base DataGridView when it creates its column collection. Returning
    ''' NamedColumns is what makes the cast in the Columns property valid.
    ''' </summary>
    Protected Overrides Function CreateColumnsInstance() As DataGridViewColumnCollection
        Return New NamedColumns(Me)
    End Function

    ''' <summary>
    ''' Column collection that adds a lookup by name, comparing ordinally and ignoring case, with
    ''' the same result on each runtime.
    ''' </summary>
    Public Class NamedColumns
        Inherits DataGridViewColumnCollection

        Public Sub New(ByVal grid As DataGridView)
            MyBase.New(grid)
        End Sub

        ''' <summary>
        ''' Linear scan in index order. The first column whose Name matches wins, so Item("STATUS")
        ''' finds a column named Status, and Nothing is returned when no column matches.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal columnName As String) As DataGridViewColumn
            Get
                For Each column As DataGridViewColumn In Me
                    If String.Equals(column.Name, columnName, StringComparison.OrdinalIgnoreCase) Then Return column
                Next
                Return Nothing
            End Get
        End Property
    End Class

    <DefaultValue(False), _
     Description("Gets or sets a value indicating whether the user is allowed to select more than one cell, row, or column of the System.Windows.Forms.DataGridView at a time.")> _
    Public Overloads Property MultiSelect() As Boolean
        Get
            Return MyBase.MultiSelect
        End Get
        Set(value As Boolean)
            MyBase.MultiSelect = value
        End Set
    End Property

    <DefaultValue(GetType(System.Drawing.Color), "Gainsboro")> _
    <Description("Specifies the background color of a cell while the cell is not being edited.")> _
    Public Property NonEditColor() As Drawing.Color
        Get
            Return mNonEditColor
        End Get
        Set(ByVal value As Drawing.Color)
            mNonEditColor = value
        End Set
    End Property

    <Description("Gets or sets a value indicating whether the column that contains row headers is displayed.")> _
    <DefaultValue(False)> _
    Public Shadows Property RowHeadersVisible() As Boolean
        Get
            Return MyBase.RowHeadersVisible
        End Get
        Set(value As Boolean)
            MyBase.RowHeadersVisible = value
        End Set
    End Property

    ''' <summary>
    ''' The DefaultValue 0 is CellSelect, the mode the constructor sets.
    ''' </summary>
    <Description("Gets or sets a value indicating how the cells of the System.Windows.Forms.DataGridView can be selected.")> _
    <DefaultValue(0)> _
    Public Overloads Property SelectionMode() As DataGridViewSelectionMode
        Get
            Return MyBase.SelectionMode
        End Get
        Set(value As DataGridViewSelectionMode)
            MyBase.SelectionMode = value
        End Set
    End Property

    <DefaultValue(False)> _
        <Description("Gets or sets a value indicating whether to show cell errors.")> _
        Public Overloads Property ShowCellErrors() As Boolean
        Get
            Return MyBase.ShowCellErrors
        End Get
        Set(value As Boolean)
            ' The setter writes False whatever it is given, so cell error glyphs stay hidden. Cell
            ' and row ErrorText show only as the halo that OnCellPainting draws.
            MyBase.ShowCellErrors = False
        End Set
    End Property

    <DefaultValue(True), _
     Description("Gets or sets a value indicating whether the TAB key moves the focus to the next control in the tab order rather than moving focus to the next cell in the control.")> _
    Public Overloads Property StandardTab() As Boolean
        Get
            Return MyBase.StandardTab
        End Get
        Set(value As Boolean)
            MyBase.StandardTab = value
        End Set
    End Property

    ''' <summary>
    ''' While True, OnCellValueChanged raises nothing. Merge, ClickCancel and
    ''' OnColumnDataPropertyNameChanged set it around their own cell writes and clear it in Finally.
    ''' </summary>
    Private mSuppressDataChanges As Boolean = False
    <DefaultValue(False), _
     Description("Gets or sets a value indicating if data changes should be reported by the control.")> _
    Private Property SuppressDataChanges() As Boolean
        Get
            Return mSuppressDataChanges
        End Get
        Set(value As Boolean)
            mSuppressDataChanges = value
        End Set
    End Property

    ''' <summary>
    ''' When True, OnDataError drops the error, which also silences every exception that
    ''' HandleException routes there.
    ''' </summary>
    Private mSuppressDataErrors As Boolean = False
    <DefaultValue(False), _
     Description("Gets or sets a value indicating if data errors should be reported by the control.")> _
    Public Property SuppressDataErrors() As Boolean
        Get
            Return mSuppressDataErrors
        End Get
        Set(value As Boolean)
            mSuppressDataErrors = value
        End Set
    End Property

    Private mSuppressRowsAdded As Boolean = False
    <DefaultValue(False), _
     Description("Gets or sets a value indicating if rows being added should be reported by the control.")> _
    Private Property SuppressRowsAdded() As Boolean
        Get
            Return mSuppressRowsAdded
        End Get
        Set(value As Boolean)
            mSuppressRowsAdded = value
        End Set
    End Property

    ''' <summary>
    ''' Private views of the captured form buttons. ClickAccept refreshes the accept button on each
    ''' use, while the cancel button is set only in OnVisibleChanged.
    ''' </summary>
    <Description("Gets the AcceptButton control of the hosting form.")> _
    Private ReadOnly Property AcceptButton() As Button
        Get
            Return mAcceptButton
        End Get
    End Property

    <Description("Gets the CancelButton control of the hosting form.")> _
    Private ReadOnly Property CancelButton() As Button
        Get
            Return mCancelButton
        End Get
    End Property

#End Region

#Region " Events "

    ''' <summary>
    ''' Raised from OnMouseUp when the header of a column whose SortMode is Programmatic is clicked.
    ''' ColumnIndex is the column's Index, not its DisplayIndex.
    ''' </summary>
    Public Event ColumnResort(ByVal sender As Object, ByVal ColumnIndex As Integer)

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Every column is made unsortable and resizable when it arrives, including columns from the
    ''' designer or from AddColumn; StyleColumn can set a sort mode afterwards.
    ''' </summary>
    Protected Overrides Sub OnColumnAdded(ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)
        Try
            e.Column.SortMode = DataGridViewColumnSortMode.NotSortable
            e.Column.Resizable = DataGridViewTriState.True
            e.Column.DefaultCellStyle.SelectionBackColor = SystemColors.ActiveCaption
            ' IsEditable checks only the column type, not ReadOnly, so a plain DataGridViewColumn
            ' such as AddColumn makes gets NonEditColor here. Unless painting is suspended,
            ' OnCellPainting replaces this color for data cells anyway.
            If Me.IsEditable(e.Column) Then
                e.Column.DefaultCellStyle.BackColor = Me.mEditColor
            Else
                e.Column.DefaultCellStyle.BackColor = Me.mNonEditColor
            End If
            MyBase.OnColumnAdded(e)

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After binding, per-cell back colors are reset: read-only columns and read-only cells show
    ''' NonEditColor, and the other cells inherit the column style.
    ''' </summary>
    Protected Overrides Sub OnDataBindingComplete(e As DataGridViewBindingCompleteEventArgs)
        Dim objRow As DataGridViewRow
        Dim objCell As DataGridViewCell
        Dim oBackColor As Color
        Try
            MyBase.OnDataBindingComplete(e)

            ' The new row is skipped, so its cells keep the column defaults.
            For Each objRow In Me.Rows
                If Not objRow.IsNewRow Then
                    For Each objCell In objRow.Cells
                        ' oBackColor keeps its default value, Color.Empty. A cell style with an
                        ' empty BackColor inherits from its column, so these cells show the
                        ' column's color.
                        If objCell.OwningColumn.ReadOnly Then
                            objCell.OwningColumn.DefaultCellStyle.BackColor = Me.mNonEditColor
                            objCell.Style.BackColor = oBackColor
                        Else
                            If objCell.ReadOnly Then
                                objCell.Style.BackColor = Me.mNonEditColor
                            Else
                                objCell.Style.BackColor = oBackColor
                            End If
                        End If
                    Next objCell
                End If
            Next objRow

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Exceptions thrown by DataError handlers are swallowed here rather than sent to
    ''' HandleException, which would call this method again.
    ''' </summary>
    Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
        Try
            If Not Me.mSuppressDataErrors Then
                MyBase.OnDataError(displayErrorDialogIfNoHandler, e)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A click on an editable combo box cell that is not yet being edited starts the edit at once.
    ''' It returns before MyBase.OnCellClick, so CellClick handlers never see that click; all other
    ''' cells go straight to the base.
    ''' </summary>
    Protected Overrides Sub OnCellClick(e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            If Me.CurrentCell IsNot Nothing Then
                With DirectCast(Me.CurrentCell, DataGridViewCell)

                    Select Case True

                        Case TypeOf (Me.CurrentCell) Is DataGridViewComboBoxCell
                            If Not Me.CurrentCell.ReadOnly Then
                                If Not Me.CurrentCell.OwningColumn.ReadOnly Then
                                    If Not Me.CurrentCell.IsInEditMode Then
                                        Me.BeginEdit(True)
                                        Exit Sub
                                    End If
                                End If
                            End If

                    End Select

                    MyBase.OnCellClick(e)
                End With
            Else
                MyBase.OnCellClick(e)
            End If

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The base runs first so CellEnter handlers see the cell before editing begins. EditOnEnter is
    ''' checked against the shadowed property because the base grid never holds that mode.
    ''' </summary>
    Protected Overrides Sub OnCellEnter(e As DataGridViewCellEventArgs)
        Try
            MyBase.OnCellEnter(e)

            If Me.EditMode = DataGridViewEditMode.EditOnEnter Then
                Me.BeginEdit(True)
            End If

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Header cells (negative indexes) and edits that are already cancelled never reach the base,
    ''' so CellBeginEdit is not raised for them. If handlers allow the edit, it is still cancelled
    ''' when either the cell or its column is read-only.
    ''' </summary>
    Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
        Dim objCell As DataGridViewCell
        Dim intRowIndex As Integer
        Dim intColumnIndex As Integer
        Try
            If Not e.Cancel AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                intRowIndex = e.RowIndex
                intColumnIndex = e.ColumnIndex
                MyBase.OnCellBeginEdit(e)

                If Not e.Cancel Then
                    objCell = Me.Rows(intRowIndex).Cells(intColumnIndex)

                    If objCell.ReadOnly OrElse objCell.OwningColumn.ReadOnly Then
                        e.Cancel = True
                    End If

                End If

            End If

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unbound grids only: the edited value is copied into the column named by this column's
    ''' DataPropertyName. Example: a column StatusText with DataPropertyName Status writes the
    ''' edited value into the Status cell of the same row. The "" &amp; prefix turns Nothing into an
    ''' empty string. Mono reads a new row's cells as empty (their defaults) and makes the row edited in it a row of the grid
    ''' only after telling of the edit's end, so the value chosen in an empty grid's first row was read and copied as empty
    ''' and lost: the row becomes the grid's before it is told of, as Mono makes it after.
    ''' </summary>
    Protected Overrides Sub OnCellEndEdit(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim objColumn As DataGridViewColumn
        Try
            ' GetField returns Nothing when DataGridView declares no private field of this name,
            ' so the block below runs only where it does.
            Dim editing As FieldInfo = GetType(DataGridView).GetField("new_row_editing", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' Applies only to an unbound grid whose new row was being edited. The new-row editing
            ' state is cleared and PrepareEditingRow(True, False) is invoked, which makes the
            ' edited row a row of the grid before the value is copied below and before CellEndEdit
            ' handlers run.
            If Me.DataSource Is Nothing AndAlso editing IsNot Nothing AndAlso e.RowIndex = Me.NewRowIndex AndAlso CBool(editing.GetValue(Me)) Then
                editing.SetValue(Me, False)
                GetType(DataGridView).GetField("editing_row", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Me, Nothing)
                GetType(DataGridView).GetMethod("PrepareEditingRow", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Me, New Object() {True, False})
            End If
            If Me.DataSource Is Nothing Then
                If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                    objColumn = Me.Columns(e.ColumnIndex)

                    ' Unbound grids only. A DataPropertyName that names another column makes this
                    ' column the editor of that one; GetMappingColumns and the Merge methods copy
                    ' the same pairing in the other direction.
                    If Not String.IsNullOrEmpty("" & objColumn.DataPropertyName) Then
                        If Me.Columns.Contains(objColumn.DataPropertyName) Then
                            Me.Rows(e.RowIndex).Cells(objColumn.DataPropertyName).Value = Me.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                        End If
                    End If

                End If
            End If

            MyBase.OnCellEndEdit(e)
            ' A row added that could not be ended as it was added (a required value typed later) is ended with the
            ' first cell of it ended: Mono still took it for the new row and moved to a row after it it had not made
            ' ("Index was out of range").
            If e.RowIndex = Me.NewRowIndex AndAlso Me.Rows(e.RowIndex).DataBoundItem IsNot Nothing Then EndAddedRow()

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' When a column's DataPropertyName changes in an unbound grid, that column's cell in each row
    ''' is filled from the named column. For example, setting StatusText's DataPropertyName to
    ''' Status copies every Status value into StatusText.
    ''' </summary>
    Protected Overrides Sub OnColumnDataPropertyNameChanged(e As DataGridViewColumnEventArgs)
        Dim oRow As DataGridViewRow
        Try
            ' Silences CellValueChanged for these copies; Finally clears the flag even if a write
            ' throws.
            Me.SuppressDataChanges = True

            If Me.DataSource Is Nothing Then
                If Not String.IsNullOrEmpty("" & e.Column.DataPropertyName) Then
                    If Me.Columns.Contains(e.Column.DataPropertyName) Then
                        For Each oRow In Me.Rows
                            oRow.Cells(e.Column.Name).Value = oRow.Cells(e.Column.DataPropertyName).Value
                        Next oRow
                    End If
                End If

            End If

            MyBase.OnColumnDataPropertyNameChanged(e)

        Catch ex As Exception
            HandleException(ex)
        Finally
            Me.SuppressDataChanges = False
        End Try
    End Sub

    ''' <summary>
    ''' The grid reuses editing controls between cells, so each handler is removed before it is
    ''' added, keeping exactly one subscription per control.
    ''' </summary>
    Protected Overrides Sub OnEditingControlShowing(e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)
        Try
            RemoveHandler e.Control.PreviewKeyDown, AddressOf EditableDataGridView_GenericPreviewKeyDown
            AddHandler e.Control.PreviewKeyDown, AddressOf EditableDataGridView_GenericPreviewKeyDown

            If Me.CurrentCell IsNot Nothing Then
                ' Empty menus replace the editing control's built-in context menu, so
                ' right-clicking a cell being edited shows no menu.
                e.Control.ContextMenu = New ContextMenu()
                e.Control.ContextMenuStrip = New ContextMenuStrip()

                Select Case True

                    ' For a read-only cell, the control is disabled and given transparent colors,
                    ' and MyBase is not called, so EditingControlShowing handlers never see it.
                    Case Me.CurrentCell.ReadOnly OrElse Me.CurrentCell.OwningColumn.ReadOnly
                        e.Control.Enabled = False
                        e.Control.ForeColor = Color.Transparent
                        e.Control.BackColor = Color.Transparent

                    Case Else
                        e.Control.ContextMenu = New ContextMenu()
                        e.Control.ContextMenuStrip = New ContextMenuStrip()
                        MyBase.OnEditingControlShowing(e)

                End Select

            Else
                e.Control.ContextMenu = New ContextMenu()
                e.Control.ContextMenuStrip = New ContextMenuStrip()
                MyBase.OnEditingControlShowing(e)

            End If

            RemoveHandler e.Control.KeyDown, AddressOf EditableDataGridView_GenericKeyDown
            AddHandler e.Control.KeyDown, AddressOf EditableDataGridView_GenericKeyDown

            ' The combo box Enter hook is removed from every editing control and added back only
            ' to an enabled ComboBox. A control later reused in a disabled state therefore does
            ' not open its list.
            RemoveHandler e.Control.Enter, AddressOf EditableDataGridView_GenericComboBoxEnter

            If e.Control IsNot Nothing AndAlso e.Control.Enabled AndAlso TypeOf (e.Control) Is ComboBox Then
                AddHandler e.Control.Enter, AddressOf EditableDataGridView_GenericComboBoxEnter
            End If

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' In single-cell mode, entering the grid with a selection and no edit in progress makes
    ''' SelectedCells(0) current. MyBase.OnEnter is skipped in that case, so Enter handlers are not
    ''' raised.
    ''' </summary>
    Protected Overrides Sub OnEnter(e As EventArgs)
        Try
            If Me.SelectionMode = DataGridViewSelectionMode.CellSelect Then
                If Me.SelectedCells.Count > 0 AndAlso Not Me.IsCurrentCellInEditMode Then
                    Me.CurrentCell = Me.SelectedCells(0)
                Else
                    MyBase.OnEnter(e)
                End If
            Else
                MyBase.OnEnter(e)
            End If

        Catch ex As Exception
            HandleException(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Each time a data cell is painted, its back color is chosen from ReadOnly. A cell whose row
    ''' or own ErrorText is set is painted here in full and then outlined with the halo. While
    ''' painting is suspended every cell falls through to the base painter, so neither the colors
    ''' nor the halos are applied.
    ''' </summary>
    Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
        Dim objCell As DataGridViewCell
        Dim oRow As DataGridViewRow
        Dim bDrawBottomBorder As Boolean
        Dim bDrawTopBorder As Boolean
        Dim bDrawLeftBorder As Boolean
        Dim bDrawRightBorder As Boolean
        Dim oBounds As Rectangle
        Dim intLeftMostIndex As Integer
        Dim intRightMostIndex As Integer
        Dim intLeftMostDisplayIndex As Integer
        Dim intRightMostDisplayIndex As Integer
        Dim objColumn As DataGridViewColumn
        Dim oPen As Pen
        Try
            ' Column header cells (row -1) get their sort glyph from GuiUtils, while the row
            ' header column (column -1) falls through to the base.
            If Me.mSuspendPaintCount = 0 AndAlso e.RowIndex = -1 AndAlso e.ColumnIndex >= 0 Then

                GuiUtils.PaintSortGlyphOnDGVHeader(Me, e)

            ElseIf Me.mSuspendPaintCount = 0 AndAlso e.RowIndex >= 0 AndAlso e.RowIndex <= Me.Rows.Count AndAlso e.ColumnIndex >= 0 Then
                oRow = Me.Rows(e.RowIndex)
                objCell = oRow.Cells(e.ColumnIndex)

                ' The color comes from the overridable hooks, so a derived grid can vary it per
                ' cell.
                If objCell.ReadOnly Then
                    e.CellStyle.BackColor = Me.GetNonEditColorForPainting(e)
                Else
                    e.CellStyle.BackColor = Me.GetEditColorForPainting(e)
                End If

                ' When there is no error text, the cell is left to the base painter with the color
                ' just chosen.
                If Not String.IsNullOrEmpty(oRow.ErrorText) OrElse Not String.IsNullOrEmpty(objCell.ErrorText) Then

                    bDrawTopBorder = True
                    bDrawBottomBorder = True
                    bDrawLeftBorder = True
                    bDrawRightBorder = True

                    ' The leftmost and rightmost columns are found by DisplayIndex among the
                    ' displayed columns, because a column's Index need not match its place on
                    ' screen.
                    intLeftMostDisplayIndex = Integer.MaxValue
                    intRightMostDisplayIndex = Integer.MinValue

                    intLeftMostIndex = Integer.MinValue
                    intRightMostIndex = Integer.MinValue

                    For Each objColumn In Me.Columns

                        If objColumn.Displayed Then
                            If intLeftMostDisplayIndex > objColumn.DisplayIndex Then
                                intLeftMostDisplayIndex = objColumn.DisplayIndex
                                intLeftMostIndex = objColumn.Index
                            End If

                            If intRightMostDisplayIndex < objColumn.DisplayIndex Then
                                intRightMostDisplayIndex = objColumn.DisplayIndex
                                intRightMostIndex = objColumn.Index
                            End If
                        End If

                    Next objColumn

                    ' The rectangle is cut to the visible part of the cell, so a partly scrolled
                    ' cell gets its halo along its visible edge.
                    oBounds = Me.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, True)

                    ' The cell is painted in full before the lines are drawn over it, and
                    ' e.Handled below stops the grid from painting it again on top.
                    e.Paint(oBounds, e.PaintParts)

                    ' Lines are drawn only when the content foreground is part of this paint.
                    If (e.PaintParts And DataGridViewPaintParts.ContentForeground) <> 0 Then

                        ' With a row error and no cell error, every cell keeps its top and bottom
                        ' lines and drops side lines by position. A cell in the leftmost displayed
                        ' column keeps only its right line, one in the rightmost keeps only its
                        ' left line, and a middle cell or a lone displayed column keeps neither. A
                        ' cell with its own error keeps all four lines.
                        If Not String.IsNullOrEmpty(oRow.ErrorText) AndAlso String.IsNullOrEmpty(objCell.ErrorText) Then

                            If objCell.ColumnIndex = intLeftMostIndex Then
                                bDrawLeftBorder = False
                            End If

                            If objCell.ColumnIndex = intRightMostIndex Then
                                bDrawRightBorder = False
                            End If

                            If objCell.ColumnIndex <> intLeftMostIndex AndAlso objCell.ColumnIndex <> intRightMostIndex Then
                                bDrawLeftBorder = False
                                bDrawRightBorder = False
                            End If

                        End If

                        ' The pen width is mHaloThickness + 1, which is 4 by default; the left
                        ' line narrows it to the thickness and then restores it.
                        oPen = New Pen(Me.mHaloColor, Me.mHaloThickness + 1)

                        Try
                            ' Example with Y=20, Height=22 and a pen width of 4: the top line runs
                            ' at y=21 and the bottom line at 20 + 22 + 2 - 4 = 40.
                            If bDrawTopBorder Then
                                e.Graphics.DrawLine(oPen, oBounds.X, oBounds.Y + 1, oBounds.X + oBounds.Width, oBounds.Y + 1)

                            End If

                            If bDrawBottomBorder Then
                                e.Graphics.DrawLine(oPen, oBounds.X, oBounds.Y + oBounds.Height + 2 - oPen.Width, oBounds.X + oBounds.Width, oBounds.Y + oBounds.Height + 2 - oPen.Width)

                            End If

                            If bDrawLeftBorder Then
                                ' The left line runs at X+1 from Y+3 down to Y+Height-4 at the
                                ' default thickness, for example from 23 to 38 when Y=20 and
                                ' Height=22.
                                oPen.Width = Me.mHaloThickness
                                e.Graphics.DrawLine(oPen, oBounds.X + 1, oBounds.Y + Me.mHaloThickness, oBounds.X + 1, oBounds.Y + oBounds.Height - oPen.Width - 1)

                                oPen.Width = Me.mHaloThickness + 1
                            End If

                            If bDrawRightBorder Then
                                ' The right line runs at X + Width - 2 for a thickness of 3, drawn
                                ' with the 4-pixel pen, from Y+3 to Y+Height-4.
                                e.Graphics.DrawLine(oPen, oBounds.X + 1 + oBounds.Width - Me.mHaloThickness, oBounds.Y + Me.mHaloThickness, oBounds.X + 1 + oBounds.Width - Me.mHaloThickness, oBounds.Y + oBounds.Height - Me.mHaloThickness - 1)

                            End If

                        Finally
                            If oPen IsNot Nothing Then
                                oPen.Dispose()
                            End If
                        End Try

                    End If   '(e.PaintParts And DataGridViewPaintParts.ContentForeground) <> 0 

                    e.Handled = True
                Else
                    MyBase.OnCellPainting(e)
                End If

            Else
                MyBase.OnCellPainting(e)
            End If

        Catch ex As Exception

            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resizing invalidates each displayed row so backgrounds and halos, which depend on the
    ''' displayed column range, are painted again in full. All rows are checked, and any failure is
    ''' ignored.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        Dim i As Integer
        Try
            Me.SuspendLayout()

            For i = 0 To Me.Rows.Count - 1
                If Me.Rows(i).Displayed Then
                    Me.InvalidateRow(i)
                End If
            Next

            MyBase.OnResize(e)

        Catch ex As Exception
            ' Do Nothing...

        Finally
            Me.ResumeLayout()
        End Try
    End Sub

    Protected Overrides Sub OnScroll(ByVal e As ScrollEventArgs)
        Dim i As Integer
        Try
            Me.SuspendLayout()

            ' Same invalidation as OnResize, so halos follow the rows and columns that scroll into
            ' view.
            For i = 0 To Me.Rows.Count - 1
                If Me.Rows(i).Displayed Then
                    Me.InvalidateRow(i)
                End If
            Next

            MyBase.OnScroll(e)

        Catch ex As Exception
            ' Do Nothing...

        Finally
            Me.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' Mono raises CellValueChanged again for a value a CellValueChanged handler sets on the cell it is told of (even the
    ''' same value), which never ended: a cell's change is not told of again while it is being told of.
    ''' </summary>
    Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
        ' Worked case: a handler for cell (2,5) sets (2,5) again, and the nested call sees
        ' mCellTold = (2,5) and raises nothing. If the handler sets (3,5) instead, that change is
        ' raised with mCellTold = (3,5), and Finally puts (2,5) back. Once the outer call returns,
        ' mCellTold is (-1,-1) again, so a later change to (2,5) is raised.
        Dim told As System.Drawing.Point = mCellTold
        Try
            If Not Me.SuppressDataChanges AndAlso Not mCellTold.Equals(New System.Drawing.Point(e.ColumnIndex, e.RowIndex)) Then
                mCellTold = New System.Drawing.Point(e.ColumnIndex, e.RowIndex)
                MyBase.OnCellValueChanged(e)
            End If

        Catch ex As Exception
            HandleException(ex)
        Finally
            mCellTold = told
        End Try
    End Sub
    ''' <summary>
    ''' The (column, row) of the cell whose CellValueChanged is being raised, or (-1,-1) when none
    ''' is.
    ''' </summary>
    Private mCellTold As New System.Drawing.Point(-1, -1)

    ''' <summary>
    ''' Parses by the name of the column's ValueType: after ToUpper, System.DateTime gives DATETIME
    ''' and System.Boolean gives BOOLEAN. Values of other types go to the base unchanged.
    ''' </summary>
    Protected Overrides Sub OnCellParsing(e As DataGridViewCellParsingEventArgs)
        Dim strDateValue As String
        Dim strBooleanValue As String
        Try
            ' Indexes are range-checked and a column without a ValueType is skipped, so header and
            ' out-of-range events reach the base untouched.
            If 0 <= e.RowIndex AndAlso e.RowIndex < Me.Rows.Count AndAlso 0 <= e.ColumnIndex AndAlso e.ColumnIndex < Me.Columns.Count AndAlso Me.Columns(e.ColumnIndex).ValueType IsNot Nothing AndAlso Not String.IsNullOrEmpty(Me.Columns(e.ColumnIndex).ValueType.Name) Then

                Select Case Me.Columns(e.ColumnIndex).ValueType.Name.ToUpper()

                    Case "DATE", "DATETIME"
                        Try
                            ' Blank or whitespace-only text becomes DateTime.MinValue. Other text
                            ' goes through CDate in the current culture, and anything CDate
                            ' rejects also becomes DateTime.MinValue.
                            If TypeOf (e.Value) Is String Then
                                strDateValue = "" & e.Value
                                strDateValue = Trim(strDateValue)
                                If String.IsNullOrEmpty(strDateValue) Then
                                    e.Value = DateTime.MinValue
                                Else
                                    e.Value = CDate(strDateValue)
                                End If
                            Else
                                e.Value = CDate(e.Value)
                            End If

                        Catch ex As Exception
                            e.Value = DateTime.MinValue
                        End Try

                        ' ParsingApplied tells the grid to store e.Value as it is, without its own
                        ' conversion.
                        e.ParsingApplied = True

                    Case "BOOL", "BOOLEAN"
                        Try
                            ' DBNull becomes False. Text is trimmed and passed to CBool, so " true
                            ' " gives True and "0" gives False, while "yes" or blank text fails
                            ' into the catch and gives False. Values already of another type are
                            ' left as they are.
                            If TypeOf (e.Value) Is DBNull Then
                                e.Value = False
                            ElseIf TypeOf (e.Value) Is String Then
                                strBooleanValue = "" & e.Value
                                strBooleanValue = Trim(strBooleanValue)
                                e.Value = CBool(strBooleanValue)
                            End If

                        Catch ex As Exception
                            e.Value = False
                        End Try

                        e.ParsingApplied = True

                End Select

            End If

            MyBase.OnCellParsing(e)

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Text that holds a carriage return or line feed is replaced for display by
    ''' Utilities.DisplayStringForDataGrid, and FormattingApplied stops the grid from formatting it
    ''' further. The cell's stored value is unchanged.
    ''' </summary>
    Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
        Try
            If TypeOf (e.Value) Is String AndAlso Not String.IsNullOrEmpty(e.Value) AndAlso (e.Value.Contains(vbCr) OrElse e.Value.Contains(vbLf)) Then
                e.Value = WIC.Common.Utilities.DisplayStringForDataGrid(CStr(e.Value))
                e.FormattingApplied = True
            End If

            MyBase.OnCellFormatting(e)

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

#End Region

#Region " Virtual Functions "

    ''' <summary>
    ''' Overridable hooks called on every paint of a data cell to choose its back color, one for
    ''' read-only cells and one for editable cells. A derived grid can use e to color cells one by
    ''' one.
    ''' </summary>
    Protected Overridable Function GetNonEditColorForPainting(e As DataGridViewCellPaintingEventArgs) As Color
        Return Me.mNonEditColor
    End Function

    Protected Overridable Function GetEditColorForPainting(e As DataGridViewCellPaintingEventArgs) As Color
        Return Me.mEditColor
    End Function

#End Region

#Region " Functions "

    ''' <summary>
    ''' True after F4, or Alt with Up or Down, was pressed on the grid itself. The next unmodified
    ''' key previewed anywhere, or another modified key on the grid, clears it. While it is set, the
    ''' combo box Enter handler leaves DroppedDown alone.
    ''' </summary>
    Private mF4Pressed As Boolean = False
    ''' <summary>
    ''' Hooked to the grid and to each editing control, this previews keys before the control acts
    ''' on them. Enter commits the edit and clicks the form's accept button, Escape cancels, and
    ''' Left and Right move across row ends. Setting IsInputKey keeps the key as input, and the
    ''' KeyDown handler then decides whether to swallow it.
    ''' </summary>
    Private Sub EditableDataGridView_GenericPreviewKeyDown(sender As Object, e As System.Windows.Forms.PreviewKeyDownEventArgs)
        Dim objCombo As ComboBox
        Dim intCurrentIndex As Integer
        Try
            ' Only unmodified keys act here; for modified keys, only the grid's own previews
            ' update mF4Pressed.
            If Not e.Alt And Not e.Control And Not e.Shift Then

                If sender Is Me AndAlso e.KeyCode = Keys.F4 Then
                    Me.mF4Pressed = True
                Else
                    Me.mF4Pressed = False
                End If

                Select Case e.KeyCode

                    Case Keys.Enter
                        ' Enter on a button cell sends a space, the key a button cell responds to,
                        ' instead of committing.
                        If TypeOf (sender) Is DataGridView AndAlso TypeOf (DirectCast(sender, DataGridView).CurrentCell) Is DataGridViewButtonCell Then
                            System.Windows.Forms.SendKeys.Send(" ")
                            e.IsInputKey = True
                        Else
                            ' The order matters: the edit is committed before the accept button is
                            ' clicked, so its handlers read the new value.
                            Me.CommitEdit()
                            Me.ClickAccept()
                            e.IsInputKey = True
                        End If

                    Case Keys.Escape, Keys.Cancel
                        Me.ClickCancel()
                        e.IsInputKey = True

                    Case Keys.Right
                        ' On a combo box editing control, the arrow first commits the highlighted
                        ' item. The cell moves only if SelectedIndex then equals the index
                        ' GetCurrentIndex returned before the commit.
                        If TypeOf (sender) Is ComboBox Then
                            objCombo = DirectCast(sender, ComboBox)
                            intCurrentIndex = ComboBoxControl.UnsafeNativeMethods.GetCurrentIndex(objCombo)
                            ComboBoxControl.UnsafeNativeMethods.CommitCurrentIndex(objCombo)
                            If objCombo.SelectedIndex = intCurrentIndex Then
                                Me.MoveRight(sender, e)
                            End If
                        Else
                            Me.MoveRight(sender, e)
                        End If

                    Case Keys.Left
                        If TypeOf (sender) Is ComboBox Then
                            objCombo = DirectCast(sender, ComboBox)
                            intCurrentIndex = ComboBoxControl.UnsafeNativeMethods.GetCurrentIndex(objCombo)
                            ComboBoxControl.UnsafeNativeMethods.CommitCurrentIndex(objCombo)
                            If objCombo.SelectedIndex = intCurrentIndex Then
                                Me.MoveLeft(sender, e)
                            End If
                        Else
                            Me.MoveLeft(sender, e)
                        End If

                End Select

            ElseIf sender Is Me Then
                ' From the grid itself, Alt+Up or Alt+Down counts the same as F4; any other
                ' modified key clears the flag.
                If e.Alt And Not e.Control And Not e.Shift And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) Then
                    Me.mF4Pressed = True
                Else
                    Me.mF4Pressed = False
                End If
            End If

        Catch ex As Exception
            HandleException(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Counts of wrap moves made by MoveLeft and MoveRight whose arrow press has not yet reached
    ''' KeyDown. Each such KeyDown takes one off and is swallowed, so the grid does not move again
    ''' from the cell just chosen.
    ''' </summary>
    Private mMoveLeftCounter As Integer = 0
    Private mMoveRightCounter As Integer = 0

    ''' <summary>
    ''' KeyDown half of the key handling. Enter and Escape are always swallowed after PreviewKeyDown
    ''' has acted on them, so neither the grid nor the editing control handles them a second time.
    ''' </summary>
    Private Sub EditableDataGridView_GenericKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        Try

            If Not e.Alt And Not e.Control And Not e.Shift Then

                Select Case e.KeyCode

                    Case Keys.Enter
                        e.Handled = True
                        e.SuppressKeyPress = True

                    Case Keys.Escape, Keys.Cancel
                        e.Handled = True
                        e.SuppressKeyPress = True

                    Case Keys.Right
                        If Me.mMoveRightCounter > 0 Then
                            Me.mMoveRightCounter -= 1
                            e.Handled = True
                            e.SuppressKeyPress = True
                        End If

                    Case Keys.Left
                        If Me.mMoveLeftCounter > 0 Then
                            Me.mMoveLeftCounter -= 1
                            e.Handled = True
                            e.SuppressKeyPress = True
                        End If

                End Select

            End If

        Catch ex As Exception
            HandleException(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Opens a combo box editing control's list as soon as the control gets focus, unless it is
    ''' disabled, already open, or mF4Pressed is set.
    ''' </summary>
    Private Sub EditableDataGridView_GenericComboBoxEnter(sender As Object, e As System.EventArgs)
        Dim oComboBox As ComboBox
        Try
            If sender IsNot Nothing AndAlso TypeOf (sender) Is ComboBox Then
                oComboBox = DirectCast(sender, ComboBox)

                If oComboBox.Enabled AndAlso Not oComboBox.DroppedDown AndAlso Not Me.mF4Pressed Then
                    oComboBox.DroppedDown = True
                End If

            End If

        Catch ex As Exception
            HandleException(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Returns True for the six standard column types and types derived from them. A plain
    ''' DataGridViewColumn or any other column type counts as not editable, whatever its ReadOnly
    ''' setting.
    ''' </summary>
    Private Function IsEditable(Column As DataGridViewColumn) As Boolean
        Select Case True

            Case TypeOf (Column) Is DataGridViewButtonColumn, _
                 TypeOf (Column) Is DataGridViewCheckBoxColumn, _
                 TypeOf (Column) Is DataGridViewComboBoxColumn, _
                 TypeOf (Column) Is DataGridViewImageColumn, _
                 TypeOf (Column) Is DataGridViewLinkColumn, _
                 TypeOf (Column) Is DataGridViewTextBoxColumn
                Return True

        End Select

        Return False
    End Function

    ''' <summary>
    ''' Handles the Left arrow in the leftmost visible column. It moves to the rightmost visible
    ''' column of the nearest visible row above; with no such row, it keeps the cell and may leave
    ''' the grid. In any other column it does nothing, and the grid's own Left handling applies.
    ''' </summary>
    Private Sub MoveLeft(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs)
        Dim intRowIndex As Integer
        Dim intColumnIndex As Integer
        Dim intColumnDisplayIndex As Integer
        Dim objColumn As DataGridViewColumn
        Dim intLeftMostIndex As Integer = Integer.MaxValue
        Dim intLeftMostDisplayIndex As Integer = Integer.MaxValue
        Dim intRightMostIndex As Integer = Integer.MinValue
        Dim intRightMostDisplayIndex As Integer = Integer.MinValue
        Dim intNextRowIndex As Integer

        If Me.CurrentCell IsNot Nothing Then
            intRowIndex = Me.CurrentCell.OwningRow.Index
            intColumnIndex = Me.CurrentCell.OwningColumn.Index
            intColumnDisplayIndex = Me.CurrentCell.OwningColumn.DisplayIndex

            ' Starts one row up and walks upward to the first visible row. If no row is visible,
            ' the index stays at rowIndex - 1, which the test below rejects as negative or hidden.
            ' Example: current row 4, row 3 hidden and row 2 visible gives 2.
            intNextRowIndex = intRowIndex - 1
            For row As Integer = intNextRowIndex To 0 Step -1
                If Me.Rows(row).Visible Then
                    intNextRowIndex = row
                    Exit For
                End If
            Next

            ' Among visible columns, the leftmost is the one with the smallest DisplayIndex and
            ' the rightmost the one with the largest.
            For Each objColumn In Me.Columns
                If objColumn.Visible Then
                    If objColumn.DisplayIndex < intLeftMostDisplayIndex Then
                        intLeftMostIndex = objColumn.Index
                        intLeftMostDisplayIndex = objColumn.DisplayIndex
                    End If

                    If intRightMostDisplayIndex < objColumn.DisplayIndex Then
                        intRightMostIndex = objColumn.Index
                        intRightMostDisplayIndex = objColumn.DisplayIndex
                    End If
                End If
            Next objColumn

            If intColumnIndex = intLeftMostIndex Then

                ' IsInputKey is set in both branches so the press reaches KeyDown; on this branch
                ' the counter is not raised, so KeyDown lets the grid handle the key.
                If intNextRowIndex < 0 OrElse Not Me.Rows(intNextRowIndex).Visible OrElse Not Me.Rows(intNextRowIndex).Cells(intRightMostIndex).Visible Then
                    Me.CurrentCell = Me.Rows(intRowIndex).Cells(intColumnIndex)
                    Me.CurrentCell.Selected = True

                    If Me.AllowNavigationOut Then
                        NavigableControlUtil.MoveLeft(Me)
                    End If

                    e.IsInputKey = True

                Else
                    ' Counted so that KeyDown swallows this same press; otherwise the grid would
                    ' handle Left again from the new cell and step one more column left.
                    Me.mMoveLeftCounter += 1
                    Me.CurrentCell = Me.Rows(intNextRowIndex).Cells(intRightMostIndex)
                    Me.CurrentCell.Selected = True
                    e.IsInputKey = True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Right-arrow counterpart of MoveLeft, but here intLeftMostIndex ends up as the visible column
    ''' with the largest DisplayIndex and intRightMostIndex as the one with the smallest. At the
    ''' last visible column, the cell therefore moves to the first visible column of the next
    ''' visible row, or stays put and may leave the grid.
    ''' </summary>
    Private Sub MoveRight(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs)
        Dim intRowIndex As Integer
        Dim intColumnIndex As Integer
        Dim intColumnDisplayIndex As Integer
        Dim objColumn As DataGridViewColumn
        Dim intLeftMostIndex As Integer = Integer.MinValue
        Dim intLeftMostDisplayIndex As Integer = Integer.MinValue
        Dim intRightMostIndex As Integer = Integer.MaxValue
        Dim intRightMostDisplayIndex As Integer = Integer.MaxValue
        Dim intNextRowIndex As Integer

        If Me.CurrentCell IsNot Nothing Then

            intRowIndex = Me.CurrentCell.OwningRow.Index
            intColumnIndex = Me.CurrentCell.OwningColumn.Index
            intColumnDisplayIndex = Me.CurrentCell.OwningColumn.DisplayIndex

            ' Walks down from the next row to the first visible one. Past the last row the index
            ' stays at rowIndex + 1, which the test below catches as >= Rows.Count.
            intNextRowIndex = intRowIndex + 1
            For row As Integer = intNextRowIndex To Me.Rows.Count - 1
                If Me.Rows(row).Visible Then
                    intNextRowIndex = row
                    Exit For
                End If
            Next

            For Each objColumn In Me.Columns
                If objColumn.Visible Then
                    If intLeftMostDisplayIndex < objColumn.DisplayIndex Then
                        intLeftMostIndex = objColumn.Index
                        intLeftMostDisplayIndex = objColumn.DisplayIndex
                    End If

                    If objColumn.DisplayIndex < intRightMostDisplayIndex Then
                        intRightMostIndex = objColumn.Index
                        intRightMostDisplayIndex = objColumn.DisplayIndex
                    End If
                End If
            Next objColumn

            If intColumnIndex = intLeftMostIndex Then
                ' A missing or hidden next row, or a hidden target cell, keeps the current cell.
                If intNextRowIndex >= Me.Rows.Count OrElse Not Me.Rows(intNextRowIndex).Visible OrElse Not Me.Rows(intNextRowIndex).Cells(intRightMostIndex).Visible Then
                    Me.CurrentCell = Me.Rows(intRowIndex).Cells(intColumnIndex)
                    Me.CurrentCell.Selected = True

                    If Me.AllowNavigationOut Then
                        NavigableControlUtil.MoveRight(Me)
                    End If

                    e.IsInputKey = True

                Else
                    ' Counted so KeyDown swallows this press and the grid does not step right
                    ' again from the new cell.
                    Me.mMoveRightCounter += 1
                    Me.CurrentCell = Me.Rows(intNextRowIndex).Cells(intRightMostIndex)
                    Me.CurrentCell.Selected = True
                    e.IsInputKey = True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Exceptions caught by the overrides end up here, wrapped as a data error for the current cell
    ''' (or -1, -1 when there is none) with a context of 0. Passing False for
    ''' displayErrorDialogIfNoHandler means only DataError handlers see them and no default dialog
    ''' appears; SuppressDataErrors drops them entirely.
    ''' </summary>
    Private Sub HandleException(ByVal ex As Exception)
        Dim intColumnIndex As Integer
        Dim intRowIndex As Integer
        Dim oDataErrorEventArgs As DataGridViewDataErrorEventArgs = Nothing
        Try
            intColumnIndex = -1
            intRowIndex = -1

            If Me.CurrentCell IsNot Nothing Then
                intColumnIndex = Me.CurrentCell.OwningColumn.Index
                intRowIndex = Me.CurrentCell.OwningRow.Index
            End If

            oDataErrorEventArgs = New DataGridViewDataErrorEventArgs(ex, intColumnIndex, intRowIndex, CType(0, DataGridViewDataErrorContexts))
            OnDataError(False, oDataErrorEventArgs)

        Finally
            oDataErrorEventArgs = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The form's AcceptButton is looked up on every Enter press, so changes on the form are
    ''' followed. It must be a Button or the cast throws, and a hidden or disabled button is not
    ''' clicked.
    ''' </summary>
    Private Sub ClickAccept()
        Dim oForm As Form = Me.FindForm
        If oForm IsNot Nothing AndAlso oForm.AcceptButton IsNot Nothing Then
            Me.mAcceptButton = DirectCast(oForm.AcceptButton, Button)
        Else
            Me.mAcceptButton = Nothing
        End If

        If Me.AcceptButton IsNot Nothing AndAlso Me.AcceptButton.Visible AndAlso Me.AcceptButton.Enabled Then
            Me.AcceptButton.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Handles Escape. With an edit open, it closes a dropped combo list, cancels and ends the edit
    ''' under SuspendPaint, and puts the current cell back where it was. With no edit open, it
    ''' clicks the form's cancel button while data changes are silenced.
    ''' </summary>
    Private Sub ClickCancel()
        If Me.EditingControl IsNot Nothing Then
            Dim intRowCount As Integer
            Dim intCellRowIndex As Integer
            Dim intCellColumnIndex As Integer
            Dim colEditingControl As Control

            intRowCount = Me.Rows.Count
            intCellRowIndex = Me.CurrentCell.OwningRow.Index
            intCellColumnIndex = Me.CurrentCell.OwningColumn.Index

            colEditingControl = Me.EditingControl

            Select Case True

                Case TypeOf (colEditingControl) Is ComboBox
                    Dim oComboBox As ComboBox = DirectCast(colEditingControl, ComboBox)

                    If oComboBox.DroppedDown Then
                        oComboBox.DroppedDown = False
                    End If


            End Select

            ' CancelEdit restores the cell's value and EndEdit then closes the editing control;
            ' ResumePaint in Finally triggers a single repaint at the end.
            Try
                Me.SuspendPaint()
                Me.CancelEdit()
                Me.EndEdit()
            Finally
                Me.ResumePaint()
            End Try

            intRowCount = Me.Rows.Count

            Try
                ' Ending the edit can move or remove the current cell, for example when the
                ' cancelled row was the new row. The cell is made current again from its saved
                ' indexes, and a row that no longer exists is ignored.
                Me.CurrentCell = Me.Rows(intCellRowIndex).Cells(intCellColumnIndex)
            Catch ex As Exception

            End Try

        ElseIf Me.CancelButton IsNot Nothing Then
            ' Stop reporting data changes while the CancelButton is clicked.
            Me.SuppressDataChanges = True
            Try
                If Me.CancelButton.Visible AndAlso Me.CancelButton.Enabled Then
                    Me.CancelButton.PerformClick()
                End If
            Finally
                Me.SuppressDataChanges = False
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Picks the first visible row in index order, then that row's visible cell with the smallest
    ''' DisplayIndex. Nothing changes when no row or cell is visible.
    ''' </summary>
    Public Sub MoveToFirstCell()
        Dim oDataGridViewRow As DataGridViewRow = Nothing
        Dim oDataGridViewCell As DataGridViewCell = Nothing

        For Each objRow As DataGridViewRow In Me.Rows
            If objRow.Visible Then
                oDataGridViewRow = objRow
                Exit For
            End If
        Next objRow

        If oDataGridViewRow IsNot Nothing Then
            For Each objCell As DataGridViewCell In oDataGridViewRow.Cells
                If objCell.Visible Then
                    If oDataGridViewCell Is Nothing Then
                        oDataGridViewCell = objCell
                    ElseIf objCell.OwningColumn.DisplayIndex < oDataGridViewCell.OwningColumn.DisplayIndex Then
                        oDataGridViewCell = objCell
                    End If
                End If
            Next objCell
        End If

        If oDataGridViewCell IsNot Nothing Then
            Me.CurrentCell = oDataGridViewCell
            Me.CurrentCell.Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Picks the last visible row in index order, which can be the new row, then that row's visible
    ''' cell with the largest DisplayIndex.
    ''' </summary>
    Public Sub MoveToLastCell()
        Dim oDataGridViewRow As DataGridViewRow = Nothing
        Dim oDataGridViewCell As DataGridViewCell = Nothing

        For row As Integer = Me.Rows.Count - 1 To 0 Step -1
            If Me.Rows(row).Visible Then
                oDataGridViewRow = Me.Rows(row)
                Exit For
            End If
        Next row

        If oDataGridViewRow IsNot Nothing Then
            For Each objCell As DataGridViewCell In oDataGridViewRow.Cells
                If objCell.Visible Then
                    If oDataGridViewCell Is Nothing Then
                        oDataGridViewCell = objCell
                    ElseIf oDataGridViewCell.OwningColumn.DisplayIndex < objCell.OwningColumn.DisplayIndex Then
                        oDataGridViewCell = objCell
                    End If
                End If
            Next objCell
        End If

        If oDataGridViewCell IsNot Nothing Then
            Me.CurrentCell = oDataGridViewCell
            Me.CurrentCell.Selected = True
        End If
    End Sub

#End Region

#Region " Functions - Change And Lose Focus Events "

    ''' <summary>
    ''' Only routes exceptions from the base Leave handling to HandleException.
    ''' </summary>
    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        Try

            MyBase.OnLeave(e)

        Catch ex As Exception
            HandleException(ex)

        End Try
    End Sub

    ''' <summary>
    ''' A row the user adds to a bound grid. Under Mono the grid adds it again while it moves to the row it added (on an
    ''' empty list ending the first, still without the values the UserAddedRow handler gives it), shows no new row below
    ''' it (a cell of it left ended the row and added yet another) and shows it twice once it is ended: the row is added
    ''' once and ended with the values the handler gives it, and its second showing, last, is the new row below it. Mono
    ''' raises no DefaultValuesNeeded: the row added takes its defaults here. Mono drops the current cell with the new row
    ''' it replaces and moves to the first column of the row added: the cell entered (the one clicked) is made current again.
    ''' </summary>
    Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
        ' Re-entry guard: a UserAddedRow raised while this method or EndAddedRow is running is
        ' ignored, so the row is added only once.
        If mAddingRow Then Exit Sub
        mAddingRow = True
        ' Column of the cell the user entered, read before the base call because the grid can move
        ' to the first column of the added row.
        Dim entered As Integer = Me.CurrentCellAddress.X
        Try
            MyBase.OnUserAddedRow(e)
            ' Raises DefaultValuesNeeded for the current row so handlers fill in its defaults
            ' before the row is ended.
            OnDefaultValuesNeeded(New DataGridViewRowEventArgs(Me.CurrentRow))
            EndAddedRow()
            ' The cell is moved back to the entered column of the same row only when a current
            ' cell exists and its column has changed.
            If entered >= 0 AndAlso Me.CurrentCell IsNot Nothing AndAlso Me.CurrentCellAddress.X <> entered Then Me.CurrentCell = Me(entered, Me.CurrentCellAddress.Y)
        Catch ex As Exception
            HandleException(ex)
        Finally
            mAddingRow = False
        End Try
    End Sub
    ''' <summary>
    ''' True while OnUserAddedRow or EndAddedRow is running. EndAddedRow restores the previous
    ''' value, so a nested call leaves it set.
    ''' </summary>
    Private mAddingRow As Boolean

    ''' <summary>
    ''' Ends the row the user added in a bound grid; when Mono then shows it twice, its second showing is the new row.
    ''' A sorted list moved the row as it ended and Mono, making its rows again, took the new row's place for a row the
    ''' user added and added one more to the list (left with no value: NoNullAllowedException): no row is added meanwhile.
    ''' </summary>
    Private Sub EndAddedRow()
        Dim editing As FieldInfo = GetType(DataGridView).GetField("new_row_editing", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' The CurrencyManager for the grid's DataSource and DataMember. An unbound grid, or a
        ' source without one, gives Nothing, and then nothing is done.
        Dim list As CurrencyManager = If(Me.DataSource Is Nothing, Nothing, TryCast(Me.BindingContext(Me.DataSource, Me.DataMember), CurrencyManager))
        If list IsNot Nothing AndAlso editing IsNot Nothing Then
            ' mAddingRow is raised around EndCurrentEdit so any UserAddedRow it triggers is
            ' ignored.
            Dim adding As Boolean = mAddingRow
            mAddingRow = True
            Try
                list.EndCurrentEdit()
            Finally
                mAddingRow = adding
            End Try
            ' More grid rows than list items means the last row is the grid's new row, for example
            ' 4 rows for 3 items. That row is set as the private editing_row with new_row_editing
            ' cleared, so the grid treats it as the new row.
            If Me.Rows.Count > list.Count Then
                editing.SetValue(Me, False)
                GetType(DataGridView).GetField("editing_row", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Me, Me.Rows(Me.Rows.Count - 1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Commits the open edit. For a combo box editing control, the highlighted item is committed
    ''' through CommitCurrentIndex; other controls end the edit through EndEdit. Without a current
    ''' cell or editing control it does nothing.
    ''' </summary>
    Public Overloads Sub CommitEdit()
        If Me.CurrentCell IsNot Nothing AndAlso Me.EditingControl IsNot Nothing Then

            Select Case True

                Case TypeOf (EditingControl) Is ComboBox
                    ComboBoxControl.UnsafeNativeMethods.CommitCurrentIndex(DirectCast(EditingControl, ComboBox))

                Case Else
                    Me.EndEdit()

            End Select
        End If
    End Sub

#End Region

#Region " ButtonClickEventHandlers "

    ''' <summary>
    ''' Hooked to the form's accept button in OnVisibleChanged, so clicking that button with the
    ''' mouse also commits the open edit; errors are ignored.
    ''' </summary>
    Private Sub AcceptButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            CommitEdit()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hooked to the form's cancel button. With an edit open, a button whose trimmed text is Close
    ''' in any case commits the edit, and any other text cancels it.
    ''' </summary>
    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Me.EditingControl IsNot Nothing Then

                If Me.CancelButton IsNot Nothing AndAlso Me.CancelButton.Text.Trim.ToLower = "close" Then
                    CommitEdit()
                Else
                    CancelEdit()
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Visible Changed Event "

    ''' <summary>
    ''' On becoming visible, the hosting form's accept and cancel buttons are captured, each only
    ''' while its field is empty, and their Click events are hooked. RemoveHandler first keeps a
    ''' repeated visibility change from adding a second subscription. Both must be Buttons or the
    ''' cast throws into HandleException.
    ''' </summary>
    Protected Overrides Sub OnVisibleChanged(ByVal e As System.EventArgs)
        Try
            If Me.Visible Then
                Dim oForm As Form = Me.FindForm

                If oForm IsNot Nothing AndAlso oForm.AcceptButton IsNot Nothing AndAlso Me.AcceptButton Is Nothing Then
                    Me.mAcceptButton = DirectCast(oForm.AcceptButton, Button)

                    RemoveHandler Me.mAcceptButton.Click, AddressOf AcceptButton_Click
                    AddHandler Me.mAcceptButton.Click, AddressOf AcceptButton_Click

                End If

                If oForm IsNot Nothing AndAlso oForm.CancelButton IsNot Nothing AndAlso Me.CancelButton Is Nothing Then
                    Me.mCancelButton = DirectCast(oForm.CancelButton, Button)

                    RemoveHandler Me.mCancelButton.Click, AddressOf CancelButton_Click
                    AddHandler Me.mCancelButton.Click, AddressOf CancelButton_Click

                End If

            End If

            MyBase.OnVisibleChanged(e)

        Catch ex As Exception
            HandleException(ex)

        End Try
    End Sub

#End Region

#Region " Suspend/Resume Painting "

    ''' <summary>
    ''' Nesting depth of SuspendPaint; while it is above zero, OnCellPainting leaves every cell to
    ''' the base painter.
    ''' </summary>
    Private mSuspendPaintCount As Integer = 0
    Public Sub SuspendPaint()
        If mSuspendPaintCount = 0 Then
            mSuspendPaintCount = 1
        Else
            mSuspendPaintCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Each call undoes one SuspendPaint. The last one, or a call when nothing is suspended, resets
    ''' the count to zero and invalidates the grid so custom painting is redone. Example: two
    ''' suspends followed by two resumes invalidate once, on the second resume.
    ''' </summary>
    Public Sub ResumePaint()
        If mSuspendPaintCount > 1 Then
            mSuspendPaintCount -= 1
        Else
            mSuspendPaintCount = 0
            Me.Invalidate()
        End If
    End Sub

#End Region

#Region " Move To First/Last Error Functions "

    ''' <summary>
    ''' Clearing ErrorText on every row and cell except the new row removes all halos at the next
    ''' paint.
    ''' </summary>
    Public Sub ClearHalo()
        For Each objRow As DataGridViewRow In Me.Rows
            If Not objRow.IsNewRow Then
                objRow.ErrorText = Nothing
                For Each objCell As DataGridViewCell In objRow.Cells
                    objCell.ErrorText = Nothing
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Searches rows and cells in index order, not display order, and stops at the first visible
    ''' cell with its own ErrorText. Rows with only a row error are not found.
    ''' </summary>
    Public Sub MoveToFirstErrorCell()
        For Each objRow As DataGridViewRow In Me.Rows
            If Not objRow.IsNewRow AndAlso objRow.Visible Then
                For Each objCell As DataGridViewCell In objRow.Cells
                    If objCell.Visible AndAlso Not String.IsNullOrEmpty(objCell.ErrorText) Then
                        Me.CurrentCell = objCell
                        Exit Sub
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Moves to the first visible row that has row ErrorText, keeping the current column or, with
    ''' no current cell, the column MoveToFirstCell picks. It scrolls that row to the top, selects
    ''' it and raises SelectionChanged directly. Only the first such row is visited.
    ''' </summary>
    Public Sub MoveToFirstErrorRow()
        Dim intColumnIndex As Integer

        For Each objRow As DataGridViewRow In Me.Rows
            If Not objRow.IsNewRow AndAlso objRow.Visible AndAlso Not String.IsNullOrEmpty(objRow.ErrorText) Then
                intColumnIndex = -1
                If Me.CurrentCell IsNot Nothing Then
                    intColumnIndex = Me.CurrentCell.ColumnIndex
                Else
                    MoveToFirstCell()
                    intColumnIndex = Me.CurrentCell.ColumnIndex
                End If

                If intColumnIndex > -1 Then
                    Me.CurrentCell = objRow.Cells(intColumnIndex)
                    Me.Refresh()
                    Me.FirstDisplayedScrollingRowIndex = objRow.Index
                    objRow.Selected = True
                    Me.OnSelectionChanged(EventArgs.Empty)
                End If
                Exit Sub
            End If
        Next
    End Sub

#End Region

#Region " Data Binding Functions "

    ''' <summary>
    ''' Rebuilds an unbound grid from a table. Existing columns are kept and missing ones added,
    ''' rows are cleared and one grid row is added per DataRow, and mapped columns are filled once
    ''' at the end. Data changes are silenced and painting is suspended throughout.
    ''' </summary>
    Public Sub Merge(dtData As DataTable)
        Dim objColumns As Dictionary(Of String, String)
        Dim objColumn As DataColumn
        Dim objRow As DataRow
        Dim objDataGridViewRow As DataGridViewRow
        Dim intIndex As Integer
        Try
            Me.SuppressDataChanges = True
            Me.SuspendPaint()

            ' Unbinding first lets rows be cleared and added directly; BindingContext is reset as
            ' well.
            Me.DataSource = Nothing
            Me.BindingContext = Nothing
            Rows.Clear()

            ' MERGE SCHEMA
            If dtData IsNot Nothing Then

                ' MERGE COLUMNS
                For Each objColumn In dtData.Columns
                    If Not Me.Columns.Contains(objColumn.ColumnName) Then
                        Me.AddColumn(objColumn.ColumnName, objColumn.DataType)
                    End If
                Next objColumn

                ' MERGE DATA
                For Each objRow In dtData.Rows
                    ' Passing False skips the per-row schema and mapping work, which is done once
                    ' here for the whole table.
                    Me.Merge(objRow, False)
                Next objRow

                ' MERGE MAPPING COLUMNS
                objColumns = GetMappingColumns()
                If objColumns.Count > 0 Then
                    For Each objDataGridViewRow In Rows
                        ' A key and the value at the same position belong together because a
                        ' Dictionary enumerates Keys and Values in the same order. Example:
                        ' StatusText mapped to Status receives each row's Status value.
                        For intIndex = 0 To objColumns.Count - 1
                            objDataGridViewRow.Cells(objColumns.Keys(intIndex)).Value = objDataGridViewRow.Cells(objColumns.Values(intIndex)).Value
                        Next intIndex
                    Next objDataGridViewRow
                End If
            End If

        Finally
            Me.SuppressDataChanges = False
            Me.ResumePaint()

        End Try
    End Sub

    ''' <summary>
    ''' Adds a column for each public instance or static property of the type that has no column yet
    ''' and that ObjectTranslator.IsScalarType accepts. Names match ignoring case, and each column
    ''' takes the property's name and type.
    ''' </summary>
    Public Sub AddColumns(ObjectType As Type)
        If ObjectType IsNot Nothing Then
            Dim oPropertyInfoList As PropertyInfo()
            Dim oPropertyInfo As PropertyInfo
            Dim oProperty As PropertyInfo

            ' COLUMN SCHEMA
            oPropertyInfoList = ObjectType.GetProperties(Constants.GetProperty)
            If oPropertyInfoList IsNot Nothing Then

                For Each oPropertyInfo In oPropertyInfoList

                    If Not Me.Columns.Contains(oPropertyInfo.Name) AndAlso ObjectTranslator.IsScalarType(oPropertyInfo.PropertyType) Then
                        ' The property is fetched again by name with the same flags, and a column
                        ' is added only when that property's type can take the listed one's.
                        oProperty = ObjectType.GetProperty(oPropertyInfo.Name, Constants.GetProperty)

                        If oProperty IsNot Nothing Then
                            If oProperty.PropertyType.IsAssignableFrom(oPropertyInfo.PropertyType) Then

                                Me.AddColumn(oPropertyInfo.Name, oPropertyInfo.PropertyType)

                            End If
                        End If
                    End If
                Next oPropertyInfo

            End If

        End If
    End Sub

    ''' <summary>
    ''' The column is a plain DataGridViewColumn with a text-box cell template, so IsEditable
    ''' rejects it and OnColumnAdded gives it NonEditColor. Painting later picks the color from each
    ''' cell's ReadOnly.
    ''' </summary>
    Public Sub AddColumn(ColumnName As String, ColumnDataType As Type)
        Dim objCell As New DataGridViewTextBoxCell()
        Dim objColumn As DataGridViewColumn
        objCell.ValueType = ColumnDataType
        objColumn = New DataGridViewColumn()
        objColumn.Name = ColumnName
        objColumn.HeaderText = ColumnName
        objColumn.ValueType = ColumnDataType
        objColumn.CellTemplate = objCell
        objColumn.Visible = True
        objColumn.MinimumWidth = 50
        Columns.Add(objColumn)
    End Sub

    ''' <summary>
    ''' Pairs each column's Name with its DataPropertyName when that names an existing column; in an
    ''' unbound grid this is how one column mirrors another. The dictionary is built by assigning to
    ''' the function's name and is what the function returns.
    ''' </summary>
    Private Function GetMappingColumns() As Dictionary(Of String, String)
        GetMappingColumns = New Dictionary(Of String, String)

        For Each objColumn As DataGridViewColumn In Columns
            If Not String.IsNullOrEmpty("" & objColumn.DataPropertyName) Then
                If Me.Columns.Contains(objColumn.DataPropertyName) Then
                    GetMappingColumns.Add(objColumn.Name, objColumn.DataPropertyName)
                End If
            End If
        Next

    End Function

    ''' <summary>
    '''   Merge a data row with data in the data grid view control.
    '''   
    '''   This is a one-way data sync method.
    ''' </summary>
    Public Sub Merge(oDataRow As DataRow, Optional UpdateLocalSchema As Boolean = True)
        Dim objDataColumn As DataColumn
        Dim oDataGridViewRow As DataGridViewRow
        Dim oMappingColumns As Dictionary(Of String, String)
        Dim intIndex As Integer

        Try
            Me.SuspendPaint()

            If oDataRow IsNot Nothing Then

                ' With UpdateLocalSchema True, missing table columns are added first;
                ' Merge(DataTable) passes False because it has already added them.
                If UpdateLocalSchema Then
                    ' MERGE COLUMN SCHEMA
                    For Each objDataColumn In oDataRow.Table.Columns
                        If Not Me.Columns.Contains(objDataColumn.ColumnName) Then
                            Me.AddColumn(objDataColumn.ColumnName, objDataColumn.DataType)
                        End If
                    Next objDataColumn
                End If

                ' MERGE DATA
                oDataGridViewRow = New DataGridViewRow()
                ' CreateCells builds one cell per grid column from the column templates. Every
                ' table column must exist in the grid by now, or the name lookup below returns
                ' Nothing.
                oDataGridViewRow.CreateCells(Me)

                For Each objDataColumn In oDataRow.Table.Columns
                    oDataGridViewRow.Cells(Me.Columns(objDataColumn.ColumnName).Index).Value = oDataRow(objDataColumn.ColumnName)
                Next objDataColumn

                ' Mapped columns are filled here only with UpdateLocalSchema; otherwise the caller
                ' fills them.
                If UpdateLocalSchema Then
                    ' MERGE MAPPING COLUMNS

                    oMappingColumns = GetMappingColumns()
                    For intIndex = 0 To oMappingColumns.Count - 1
                        oDataGridViewRow.Cells(oMappingColumns.Keys(intIndex)).Value = oDataGridViewRow.Cells(oMappingColumns.Values(intIndex)).Value
                    Next intIndex

                End If

                Rows.Add(oDataGridViewRow)


            End If

        Finally
            Me.ResumePaint()

        End Try

    End Sub

    ''' <summary>
    ''' Turns one business object into one new row. Each column takes the property of the same name,
    ''' matched ignoring case, when the column's ValueType accepts the property's type, converted
    ''' with Convert.ChangeType. Columns without a match stay empty.
    ''' </summary>
    Public Sub Merge(objData As DRALENIA.BPDS.BusinessObject, Optional UpdateLocalSchema As Boolean = True)
        Dim oDataGridViewRow As DataGridViewRow
        Dim oSourceProperty As PropertyInfo
        Dim oTargetColumn As DataGridViewColumn
        Dim oMappingColumn As DataGridViewColumn

        Try
            Me.SuspendPaint()

            If objData IsNot Nothing Then

                If UpdateLocalSchema Then
                    ' MERGE COLUMN SCHEMA
                    Me.AddColumns(objData.GetType())

                End If


                ' MERGE DATA
                oDataGridViewRow = New DataGridViewRow()
                oDataGridViewRow.CreateCells(Me)

                For Each oTargetColumn In Me.Columns

                    oSourceProperty = objData.GetType().GetProperty(oTargetColumn.Name, Constants.GetProperty)

                    If oSourceProperty IsNot Nothing AndAlso oTargetColumn.ValueType.IsAssignableFrom(oSourceProperty.PropertyType) Then
                        oDataGridViewRow.Cells(oTargetColumn.Index).Value = Convert.ChangeType(oSourceProperty.GetValue(objData, Nothing), oTargetColumn.ValueType)
                    End If


                Next oTargetColumn

                ' Unlike Merge(DataRow), this copies mapped columns while walking the columns
                ' themselves, without a dictionary.
                If UpdateLocalSchema Then
                    ' MERGE MAPPING COLUMNS

                    For Each oMappingColumn In Me.Columns
                        If Not String.IsNullOrEmpty("" & oMappingColumn.DataPropertyName) Then
                            If Me.Columns.Contains(oMappingColumn.DataPropertyName) Then
                                oDataGridViewRow.Cells(oMappingColumn.Index).Value = oDataGridViewRow.Cells(Me.Columns(oMappingColumn.DataPropertyName).Index).Value
                            End If
                        End If
                    Next oMappingColumn

                End If

                Rows.Add(oDataGridViewRow)

            End If

        Finally
            Me.ResumePaint()

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds an unbound grid from a collection. When ObjectType is given, its properties set the
    ''' schema once; otherwise only the first item adds columns, using its own runtime type.
    ''' Example: three items and no ObjectType merge item 0 with schema updates and items 1 and 2
    ''' without. Mapped columns are filled for all rows at the end, even when the collection is
    ''' empty.
    ''' </summary>
    Public Sub Merge(colData As DRALENIA.BPDS.BusinessObjectCollection, Optional ObjectType As Type = Nothing)
        Dim oMappingColumns As Dictionary(Of String, String)
        Dim bUpdateSchema As Boolean
        Dim intIndex As Integer
        Dim oDataGridViewRow As DataGridViewRow
        Dim oMappingColumn As KeyValuePair(Of String, String)
        Dim intItemIndex As Integer
        Try
            Me.SuppressDataChanges = True
            Me.SuspendPaint()

            Me.DataSource = Nothing
            Me.BindingContext = Nothing
            Rows.Clear()

            ' MERGE SCHEMA
            bUpdateSchema = ObjectType Is Nothing
            If Not bUpdateSchema Then
                Me.AddColumns(ObjectType)
            End If

            ' MERGE DATA
            If colData IsNot Nothing AndAlso colData.Count > 0 Then
                For intItemIndex = 0 To colData.Count - 1
                    Me.Merge(colData(intItemIndex), (intItemIndex = 0 AndAlso bUpdateSchema))
                Next intItemIndex
            End If

            ' MERGE MAPPING COLUMNS
            oMappingColumns = GetMappingColumns()
            If oMappingColumns.Count > 0 Then
                For Each oDataGridViewRow In Rows
                    For Each oMappingColumn In oMappingColumns
                        oDataGridViewRow.Cells(oMappingColumn.Key).Value = oDataGridViewRow.Cells(oMappingColumn.Value).Value
                    Next oMappingColumn
                Next oDataGridViewRow
            End If

        Finally
            Me.SuppressDataChanges = False
            Me.ResumePaint()

        End Try

    End Sub


    ''' <summary>
    ''' Shows the named columns in the given order, starting at DisplayIndex 0. Names with no column
    ''' are skipped without using an index, and every other column is hidden and placed after them.
    ''' Example: columns A, B, C, D and SetColumnOrder("C", "X", "A") give C 0 and A 1 shown, B 2
    ''' and D 3 hidden. Called with no names, it hides all columns.
    ''' </summary>
    Public Sub SetColumnOrder(ParamArray ColumnNames As String())
        Dim objColumns As List(Of String)
        Dim intDisplayIndex As Integer
        Dim oColumn As DataGridViewColumn
        Dim objColumn As DataGridViewColumn

        If ColumnNames IsNot Nothing Then

            objColumns = New List(Of String)
            objColumns.AddRange(ColumnNames)

            intDisplayIndex = 0
            For Each strColumnName As String In ColumnNames
                If Columns.Contains(strColumnName) Then
                    oColumn = Columns(strColumnName)
                    oColumn.DisplayIndex = intDisplayIndex
                    oColumn.Visible = True
                    oColumn = Nothing

                    intDisplayIndex += 1
                End If
            Next

            For Each objColumn In Columns
                ' This match ignores case in the invariant culture.
                If Not objColumns.Exists(Function(s) String.Equals(s, objColumn.Name, StringComparison.InvariantCultureIgnoreCase)) Then
                    objColumn.DisplayIndex = intDisplayIndex
                    objColumn.Visible = False
                    intDisplayIndex += 1
                End If
            Next

        Else
            For Each objColumn In Columns
                objColumn.Visible = False
            Next

        End If
    End Sub

    ''' <summary>
    ''' Turns the grid into a read-only list: no added rows, no column resizing, whole-row
    ''' selection, and a plain window background for read-only cells.
    ''' </summary>
    Public Sub StyleAsReadOnly()
        Me.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.AllowUserToAddRows = False
        Me.AllowUserToResizeColumns = False
        Me.NonEditColor = SystemColors.Window
        Me.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.ReadOnly = True

    End Sub

    ''' <summary>
    ''' Int32.MinValue for MinimumWidth or Width means leave that setting as it is, and a missing
    ''' Width falls back to MinimumWidth; for example, MinimumWidth 80 alone sets both to 80.
    ''' ColumnText becomes the header text, or for a button column the button's caption with an
    ''' empty header.
    ''' </summary>
    Public Sub StyleColumn(ColumnName As String, ColumnText As String, Optional Alignment As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleLeft, Optional MinimumWidth As Integer = Int32.MinValue, Optional Width As Integer = Int32.MinValue, Optional Format As String = Nothing, Optional NullValue As Object = Nothing, Optional Resizable As Boolean = True, Optional SortMode As DataGridViewColumnSortMode = DataGridViewColumnSortMode.NotSortable, Optional [ReadOnly] As Boolean = False, Optional MaxLength As Integer = Int16.MaxValue, Optional HeaderAlignment As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleCenter)
        Dim oDataGridViewColumn As DataGridViewColumn
        If Me.Columns.Contains(ColumnName) Then
            If TypeOf (Me.Columns(ColumnName)) Is DataGridViewButtonColumn Then
                With DirectCast(Me.Columns(ColumnName), DataGridViewButtonColumn)
                    .HeaderText = String.Empty
                    .Text = ColumnText
                    .UseColumnTextForButtonValue = True
                End With
            Else
                Me.Columns(ColumnName).HeaderText = ColumnText
            End If

            oDataGridViewColumn = Me.Columns(ColumnName)

            ' The header keeps only the horizontal part of Alignment and sits at the bottom:
            ' MiddleRight gives a BottomRight header, and NotSet leaves the header unchanged.
            Select Case Alignment

                Case DataGridViewContentAlignment.BottomCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.TopCenter
                    oDataGridViewColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomCenter

                Case DataGridViewContentAlignment.BottomLeft, DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.TopLeft
                    oDataGridViewColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomLeft

                Case DataGridViewContentAlignment.BottomRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.TopRight
                    oDataGridViewColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight

            End Select

            oDataGridViewColumn.DefaultCellStyle.Alignment = Alignment

            If MinimumWidth >= 0 Then
                oDataGridViewColumn.MinimumWidth = MinimumWidth
            End If

            If Width >= 0 Then
                oDataGridViewColumn.Width = Width
            ElseIf MinimumWidth >= 0 Then
                oDataGridViewColumn.Width = MinimumWidth
            End If

            ' NullValue is an empty string either way, so a null cell shows blank; only Format
            ' differs between the branches.
            If Not String.IsNullOrEmpty(Format) Then
                oDataGridViewColumn.DefaultCellStyle.Format = Format
                oDataGridViewColumn.DefaultCellStyle.NullValue = String.Empty
            Else
                oDataGridViewColumn.DefaultCellStyle.Format = String.Empty
                oDataGridViewColumn.DefaultCellStyle.NullValue = String.Empty
            End If

            ' The NullValue argument sets DataSourceNullValue, the value a blank entry is stored
            ' as, and is ignored when it is Nothing or DBNull.
            If Not TypeOf (NullValue) Is DBNull AndAlso NullValue IsNot Nothing Then
                oDataGridViewColumn.DefaultCellStyle.DataSourceNullValue = NullValue
            End If

            oDataGridViewColumn.Resizable = If(Resizable, DataGridViewTriState.True, DataGridViewTriState.False)
            oDataGridViewColumn.SortMode = SortMode
            ' Clears any sort arrow the header was showing.
            oDataGridViewColumn.HeaderCell.SortGlyphDirection = SortOrder.None

            oDataGridViewColumn.ReadOnly = [ReadOnly]

            ' MaxLength applies to text-box columns only; its default is Int16.MaxValue, 32767
            ' characters.
            If TypeOf (Me.Columns(ColumnName)) Is DataGridViewTextBoxColumn Then
                DirectCast(Me.Columns(ColumnName), DataGridViewTextBoxColumn).MaxInputLength = MaxLength
            End If
        End If

    End Sub

    ''' <summary>
    ''' A button column gets its caption from StyleColumn, which sets Text and
    ''' UseColumnTextForButtonValue.
    ''' </summary>
    Public Sub AddButtonColumn(ColumnName As String)
        Dim oColumn As New DataGridViewButtonColumn()
        With oColumn
            .Name = ColumnName
        End With
        Me.Columns.Add(oColumn)
    End Sub

    ''' <summary>
    ''' In an unbound grid, a DataPropertyName that names another column makes this column mirror
    ''' that one, as GetMappingColumns pairs them.
    ''' </summary>
    Public Sub AddComboBoxColumn(ColumnName As String, ValueType As Type, Optional DataPropertyName As String = Nothing, Optional ValueMember As String = Nothing, Optional DisplayMember As String = Nothing)
        Dim oColumn As New DataGridViewComboBoxColumn()
        With oColumn
            .Name = ColumnName
            .ValueType = ValueType
            .DataPropertyName = DataPropertyName
            .ValueMember = ValueMember
            .DisplayMember = DisplayMember
        End With
        Me.Columns.Add(oColumn)
    End Sub

    Public Sub AddTextBoxColumn(ColumnName As String, ValueType As Type, Optional DataPropertyName As String = Nothing)
        Dim oColumn As New DataGridViewTextBoxColumn()
        With oColumn
            .Name = ColumnName
            .ValueType = ValueType
            .DataPropertyName = DataPropertyName
        End With
        Me.Columns.Add(oColumn)
    End Sub

    Public Sub AddCheckBoxColumn(ColumnName As String, ValueType As Type, Optional DataPropertyName As String = Nothing)
        Dim oColumn As New DataGridViewCheckBoxColumn()
        With oColumn
            .Name = ColumnName
            .ValueType = ValueType
            .DataPropertyName = DataPropertyName
        End With
        Me.Columns.Add(oColumn)
    End Sub

    ''' <summary>
    ''' Adds an empty row and fills it from the object through UpdateRow, mapped columns included; a
    ''' Nothing object leaves the row empty.
    ''' </summary>
    Public Sub AddRow(BusinessObject As DRALENIA.BPDS.BusinessObject)
        Dim oRow As New DataGridViewRow()
        oRow.CreateCells(Me)
        Dim intRowIndex As Integer = Me.Rows.Add(oRow)
        Me.UpdateRow(intRowIndex, BusinessObject)
    End Sub

    Public Function InsertRow(RowIndex As Integer, BusinessObject As DRALENIA.BPDS.BusinessObject) As Boolean
        ' RowIndex may equal Rows.Count to insert at the end. An out-of-range index or a Nothing
        ' object inserts nothing and returns False.
        If 0 <= RowIndex AndAlso RowIndex <= Me.Rows.Count AndAlso BusinessObject IsNot Nothing Then
            Dim oRow As New DataGridViewRow()
            oRow.CreateCells(Me)
            Me.Rows.Insert(RowIndex, oRow)

            Return Me.UpdateRow(RowIndex, BusinessObject)
        End If

        Return False
    End Function

    ''' <summary>
    ''' Overwrites an existing row from the object the same way Merge fills a new row, then
    ''' refreshes all mapped columns. Columns without a matching property keep their values. Returns
    ''' False for a bad index or a Nothing object.
    ''' </summary>
    Public Function UpdateRow(RowIndex As Integer, BusinessObject As DRALENIA.BPDS.BusinessObject) As Boolean
        Dim oMappingColumns As Dictionary(Of String, String)
        Dim oDataGridViewRow As DataGridViewRow
        Dim oSourceProperty As PropertyInfo
        Dim oTargetColumn As DataGridViewColumn
        Dim oMappingColumn As KeyValuePair(Of String, String)

        If 0 <= RowIndex AndAlso RowIndex < Me.Rows.Count AndAlso BusinessObject IsNot Nothing Then
            oDataGridViewRow = Me.Rows(RowIndex)

            For Each oTargetColumn In Me.Columns

                oSourceProperty = BusinessObject.GetType().GetProperty(oTargetColumn.Name, Constants.GetProperty)

                If oSourceProperty IsNot Nothing AndAlso oTargetColumn.ValueType.IsAssignableFrom(oSourceProperty.PropertyType) Then
                    oDataGridViewRow.Cells(oTargetColumn.Index).Value = Convert.ChangeType(oSourceProperty.GetValue(BusinessObject, Nothing), oTargetColumn.ValueType)
                End If

            Next oTargetColumn

            ' MERGE MAPPING COLUMNS
            oMappingColumns = GetMappingColumns()
            If oMappingColumns.Count > 0 Then
                For Each oMappingColumn In oMappingColumns
                    oDataGridViewRow.Cells(oMappingColumn.Key).Value = oDataGridViewRow.Cells(oMappingColumn.Value).Value
                Next
            End If

            Return True

        End If
        Return False
    End Function

    ''' <summary>
    ''' Unbound grids only: removes the row and raises SelectionChanged directly. A bound grid
    ''' throws NotSupportedException, and a bad index returns False.
    ''' </summary>
    Public Function DeleteRow(RowIndex As Integer) As Boolean
        If 0 <= RowIndex AndAlso RowIndex < Me.Rows.Count Then
            If Me.DataSource Is Nothing Then
                Me.Rows.RemoveAt(RowIndex)

                OnSelectionChanged(EventArgs.Empty)

            Else
                Throw New NotSupportedException("Rows cannot be deleted from a grid bound to a data source.")

            End If

            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Writes each pair into a column chosen by its key. With EditPrefix, a column named prefix
    ''' plus key wins, so key Status with prefix Edit goes to EditStatus if that column exists,
    ''' otherwise to Status. Keys that match no column are skipped and True is still returned; an
    ''' empty collection returns False.
    ''' </summary>
    Public Function UpdateRow(RowIndex As Integer, ValueDescriptions As KeyValuePairCollection, Optional EditPrefix As String = Nothing) As Boolean
        Dim oDataGridViewRow As DataGridViewRow
        Dim oMappingColumn As KeyValuePair
        If 0 <= RowIndex AndAlso RowIndex < Me.Rows.Count AndAlso ValueDescriptions IsNot Nothing AndAlso ValueDescriptions.Count > 0 Then
            oDataGridViewRow = Me.Rows(RowIndex)
            For Each oMappingColumn In ValueDescriptions
                If Not String.IsNullOrEmpty(EditPrefix) AndAlso oDataGridViewRow.DataGridView.Columns.Contains(EditPrefix & oMappingColumn.Key) Then
                    oDataGridViewRow.Cells(EditPrefix & oMappingColumn.Key).Value = oMappingColumn.Value
                ElseIf oDataGridViewRow.DataGridView.Columns.Contains(oMappingColumn.Key) Then
                    oDataGridViewRow.Cells(oMappingColumn.Key).Value = oMappingColumn.Value
                End If
            Next

            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Swaps the two rows' cell values, cell ReadOnly flags, and cell and row error texts, column
    ''' by column. Styles, tags and the row objects themselves stay where they are, and equal
    ''' indexes change nothing. With SelectCopiedRow, CopyToRowIndex is selected afterwards.
    ''' </summary>
    Public Function ExchangeRow(CopyFromRowIndex As Integer, CopyToRowIndex As Integer, Optional SelectCopiedRow As Boolean = True) As Boolean
        Dim objCopyFromDataGridViewRow As DataGridViewRow
        Dim objCopyToDataGridViewRow As DataGridViewRow
        Dim oValue As Object
        Dim strText As String
        Dim bReadOnly As Boolean

        If 0 <= CopyFromRowIndex AndAlso 0 <= CopyToRowIndex AndAlso CopyFromRowIndex < Me.Rows.Count AndAlso CopyToRowIndex < Me.Rows.Count Then
            objCopyFromDataGridViewRow = Me.Rows(CopyFromRowIndex)
            objCopyToDataGridViewRow = Me.Rows(CopyToRowIndex)

            Try
                Me.SuspendPaint()
                Me.SuspendLayout()

                oValue = Nothing
                strText = objCopyToDataGridViewRow.ErrorText
                objCopyToDataGridViewRow.ErrorText = objCopyFromDataGridViewRow.ErrorText
                objCopyFromDataGridViewRow.ErrorText = strText

                bReadOnly = False

                For intColumnIndex As Integer = 0 To Me.Columns.Count - 1

                    oValue = objCopyToDataGridViewRow.Cells(intColumnIndex).Value
                    objCopyToDataGridViewRow.Cells(intColumnIndex).Value = objCopyFromDataGridViewRow.Cells(intColumnIndex).Value
                    objCopyFromDataGridViewRow.Cells(intColumnIndex).Value = oValue

                    bReadOnly = objCopyToDataGridViewRow.Cells(intColumnIndex).ReadOnly
                    objCopyToDataGridViewRow.Cells(intColumnIndex).ReadOnly = objCopyFromDataGridViewRow.Cells(intColumnIndex).ReadOnly
                    objCopyFromDataGridViewRow.Cells(intColumnIndex).ReadOnly = bReadOnly

                    strText = objCopyToDataGridViewRow.Cells(intColumnIndex).ErrorText
                    objCopyToDataGridViewRow.Cells(intColumnIndex).ErrorText = objCopyFromDataGridViewRow.Cells(intColumnIndex).ErrorText
                    objCopyFromDataGridViewRow.Cells(intColumnIndex).ErrorText = strText

                Next intColumnIndex

                If SelectCopiedRow Then
                    SelectRow(CopyToRowIndex)
                End If

            Finally
                Me.ResumeLayout()
                Me.ResumePaint()
            End Try

            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Out-of-range indexes are clamped to the first or last row, and an empty grid does nothing.
    ''' The current column is kept, or else the first visible column by DisplayIndex is used.
    ''' CurrentCell is cleared, then the row and that cell are selected and the cell made current, and
    ''' SelectionChanged is raised directly.
    ''' </summary>
    Public Sub SelectRow(RowIndex As Integer)
        Dim intColumnIndex As Integer
        Dim intColumnCount As Integer
        Dim intColumnDisplayIndex As Integer

        If RowIndex < 0 Then
            RowIndex = 0
        ElseIf RowIndex >= Me.Rows.Count Then
            RowIndex = Me.Rows.Count - 1
        End If

        If 0 <= RowIndex AndAlso RowIndex < Me.Rows.Count Then
            intColumnIndex = -1

            If Me.CurrentCell IsNot Nothing Then
                intColumnIndex = Me.CurrentCell.ColumnIndex
            Else
                intColumnDisplayIndex = Integer.MaxValue
                For Each objColumn As DataGridViewColumn In Me.Columns
                    If objColumn.Visible Then
                        If objColumn.DisplayIndex < intColumnDisplayIndex Then
                            intColumnIndex = objColumn.Index
                            intColumnDisplayIndex = objColumn.DisplayIndex
                        End If
                    End If
                Next objColumn

            End If
            Me.ClearSelection()
            If intColumnIndex >= 0 Then
                Me.CurrentCell = Nothing
                Me.Rows(RowIndex).Selected = True
                Me.Rows(RowIndex).Cells(intColumnIndex).Selected = True
                ' The .NET Framework makes a cell selected with MultiSelect off the current cell; Mono
                ' leaves none, so Edit and Delete (on a current cell) stayed off.
                Me.CurrentCell = Me.Rows(RowIndex).Cells(intColumnIndex)
            End If

            Me.OnSelectionChanged(EventArgs.Empty)
        End If

    End Sub

#End Region

#Region " Column Sort Functions "

    ''' <summary>
    ''' A press on another cell of the row the user is adding ends the edit first: the row then ended (EndAddedRow)
    ''' takes its place in a sorted list, and the press, its release and its click go to that row where it now stands
    ''' (Mono took the row that had moved under the pointer, another one, for them).
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        ' Reset on every press, so only the press that ended a new row's edit, along with its
        ' release and click, is shifted.
        mPressShift = 0
        Dim hit As HitTestInfo = Me.HitTest(e.X, e.Y)
        ' Only a press on another column of the new row being edited in a bound grid, while that
        ' row is current, ends the edit first.
        If Me.DataSource IsNot Nothing AndAlso Me.IsCurrentCellInEditMode AndAlso hit.RowIndex >= 0 AndAlso hit.RowIndex = Me.NewRowIndex AndAlso hit.RowIndex = Me.CurrentCellAddress.Y AndAlso hit.ColumnIndex <> Me.CurrentCellAddress.X Then
            Dim added As DataRowView = TryCast(Me.Rows(hit.RowIndex).DataBoundItem, DataRowView)
            ' EndEdit must succeed. The row holding the same DataRow is then searched for again,
            ' because ending the edit can move it in a sorted list.
            If added IsNot Nothing AndAlso Me.EndEdit() Then
                For Each row As DataGridViewRow In Me.Rows
                    ' The shift is the vertical distance from the row under the pointer to the
                    ' row's new place; for example, a row moved from y 200 to y 44 gives -156,
                    ' which Shifted adds to e.Y.
                    If TypeOf row.DataBoundItem Is DataRowView AndAlso DirectCast(row.DataBoundItem, DataRowView).Row Is added.Row Then mPressShift = Me.GetRowDisplayRectangle(row.Index, False).Y - Me.GetRowDisplayRectangle(hit.RowIndex, False).Y : Exit For
                Next
            End If
        End If
        MyBase.OnMouseDown(Shifted(e))
    End Sub
    ''' <summary>
    ''' Pixels added to e.Y of mouse events; 0 means no shift.
    ''' </summary>
    Private mPressShift As Integer

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseClick(Shifted(e))
    End Sub

    ''' <summary>
    ''' Returns e itself when there is no shift, otherwise a copy with Y moved by mPressShift.
    ''' </summary>
    Private Function Shifted(ByVal e As MouseEventArgs) As MouseEventArgs
        Return If(mPressShift = 0, e, New MouseEventArgs(e.Button, e.Clicks, e.X, e.Y + mPressShift, e.Delta))
    End Function


    ''' <summary>
    ''' A release on the header of a column with Programmatic sort raises ColumnResort. The release
    ''' is shifted like the press so it lands on the same row.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(e As System.Windows.Forms.MouseEventArgs)
        Dim oHitTestInfo As HitTestInfo
        Dim oColumn As DataGridViewColumn
        e = Shifted(e)

        Try
            Try
                oHitTestInfo = Me.HitTest(e.X, e.Y)

                Select Case oHitTestInfo.Type

                    Case DataGridViewHitTestType.ColumnHeader
                        If 0 <= oHitTestInfo.ColumnIndex AndAlso oHitTestInfo.ColumnIndex < Me.Columns.Count Then
                            oColumn = Me.Columns(oHitTestInfo.ColumnIndex)

                            If oColumn IsNot Nothing Then
                                If oColumn.SortMode = DataGridViewColumnSortMode.Programmatic Then
                                    ' Only with the default cursor, so releasing while the grid
                                    ' shows another cursor, such as the sizing cursor over a
                                    ' column edge, does not resort.
                                    If Me.Cursor = Cursors.Default Then
                                        Me.OnColumnResort(oHitTestInfo.ColumnIndex)
                                    End If
                                End If
                            End If

                        End If

                End Select

            Finally
                MyBase.OnMouseUp(e)
            End Try

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Overridable so a derived grid can act on a resort request; exceptions from ColumnResort
    ''' handlers go to HandleException.
    ''' </summary>
    Protected Overridable Sub OnColumnResort(ColumnIndex As Integer)
        Try
            RaiseEvent ColumnResort(Me, ColumnIndex)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub


#End Region

End Class
