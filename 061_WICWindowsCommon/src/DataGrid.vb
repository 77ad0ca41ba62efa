Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' Wrapper class for the ordinary DataGrid class added Row Selection capabilities.
''' 
''' </summary>
''' <remarks>Class is used to provide selecting of rows instead of cells and
''' selecting multiple rows by one mouse click. Default selection mode,
''' using the CTRL and SHIFT keys (like listViews) has been implemented.
'''</remarks>
Public Class DataGrid
Inherits System.Windows.Forms.DataGrid
    ''' <summary>
    ''' The event that gets fired when the selection changed
    ''' </summary>
    ''' <remarks>Because you have to update you object yourself using code, 
    ''' this event will not get fired when a bindingmanagerbase gets updated.
    ''' This happens when you change the PositionChanged event, or you will 
    ''' get an infinite loop.
    ''' Therefore, I call this event manually whenever the selection change.
    ''' <seealso cref="SelectRow" />
    ''' </remarks>
Public Event SelectionChanged()
''' <summary>
''' SingleSelect is the default; ProcessCmdKey swallows the selection key combinations in this
''' mode.
''' </summary>
Private mMode As SelectionMode = SelectionMode.SingleSelect
''' <summary>
''' Row indexes captured at MouseDown in MultiSelect; MouseUp treats them as the selection
''' before the click.
''' </summary>
Private mSelectedRows As New System.Collections.ArrayList()
''' <summary>
''' Keep equal to the DefaultValue(13) on ColumnHeaderHeight.
''' </summary>
Private mcolumnHeaderHeight As Integer = 13

''' <summary>
''' The first visible row of the datagrid
''' </summary>
''' <remarks>Return the first visible row of the datagrid</remarks>
Public ReadOnly Property FirstVisibleRow() As Integer
    Get
        'Take the base type
        Dim t As Type = GetType(System.Windows.Forms.DataGrid)
        'Load the private field
        Dim prop As FieldInfo = t.GetField("firstVisibleRow", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase Or BindingFlags.GetField Or BindingFlags.GetProperty)
        'Return the value of the field for the current instance
        Return prop.GetValue(Me)
    End Get
End Property


''' <summary>
''' The list the grid shows. A new list leaves no row marked, as Windows' grid makes its rows anew: Mono's
''' keeps the marks at their positions, past the end of a shorter list, where its next click fails.
''' </summary>
Public Shadows Property DataSource() As Object
    Get
        Return MyBase.DataSource
    End Get
    Set(ByVal value As Object)
        ResetSelection()
        MyBase.DataSource = value
    End Set
End Property

''' <summary>
''' A new binding context makes the grid's rows anew, so no row stays marked, as with a new list: Mono's keeps the marks,
''' past the end of a list that shrank, where the next new list's unmarking failed ('Index was outside the bounds').
''' </summary>
Protected Overrides Sub OnBindingContextChanged(ByVal e As System.EventArgs)
    ResetSelection()
    MyBase.OnBindingContextChanged(e)
End Sub

''' <summary>
''' Gets or Sets the selection mode of the datagrid.
''' </summary>
''' <remarks>You can sets the selection mode depend if multiple or single rows are
''' selected. On multiple selection, the common selection techniques (using SHIFT and CTRL)
''' will be implemented.</remarks>
Public Property Mode() As SelectionMode
    Get
        Return mMode
    End Get
    Set(ByVal Value As SelectionMode)
        ' Changing the mode doesn't clear rows already selected.
        mMode = Value
    End Set
End Property
''' <summary>
''' Sets the column header height in pixels
''' </summary>
''' <remarks>Sets the column header
''' size in the DataGrid to a set value in pixels.</remarks>
<Description("Sets the column header height in pixels"), Browsable(True), DefaultValue(13), Category("Layout")> _
Public Property ColumnHeaderHeight() As Integer
    Get
        Return mcolumnHeaderHeight
    End Get
    Set(ByVal Value As Integer)
        mcolumnHeaderHeight = Value
        ' Reapplies the height at once; the base layout gets Nothing as its event args.
        OnLayout(Nothing)
    End Set
End Property

''' <summary>
''' Processes keypress combination like tab stop and remove 
''' possibilities to change the columns width with the keyboard.
''' </summary>
''' <returns>True if the event is processed by the DataGrid, 
''' a call to the base.ProcessCmdKey() if not.</returns>
Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
    'Allow tabbing to other controls in the screen
    Select Case keyData
        Case Keys.Tab
            ' Tab leaves the grid instead of moving between cells; this needs the grid to sit
            ' on a form, as FindForm returns Nothing otherwise.
            Me.FindForm().SelectNextControl(Me, True, True, True, True)
            Return True
        Case Keys.Tab + Keys.Shift
            Me.FindForm().SelectNextControl(Me, False, True, True, True)
            Return True

        ' Right and Left never reach the base grid; cell movement picks columns by style type
        ' name.
        Case Keys.Right
            Call NextRightCell()
            Return True
        Case Keys.Left
            Call NextLeftCell()
            Return True

        Case Keys.Left + Keys.Control, Keys.Right + Keys.Control, Keys.Up + Keys.Shift, Keys.Down + Keys.Shift, Keys.Up + Keys.Shift + Keys.Control, Keys.Down + Keys.Shift + Keys.Control, Keys.Home + Keys.Control, Keys.End + Keys.Control, Keys.Home + Keys.Shift + Keys.Control, Keys.End + Keys.Shift + Keys.Control, Keys.PageDown + Keys.Shift, Keys.PageUp + Keys.Shift, Keys.A + Keys.Control, Keys.Down + Keys.Control, Keys.Up + Keys.Control
            ' In SingleSelect these combinations are swallowed; other modes hand them to the
            ' base grid.
            If mMode = SelectionMode.SingleSelect Then
                'Eat the keys
                Return True
            End If
    End Select
    Return MyBase.ProcessCmdKey(msg, keyData)
End Function

''' <summary>
''' Moves to the nearest column to the right whose style type name is neither DataGridTextColumn
''' nor DataGridBooleanColumn; if none exists the current cell stays. Needs at least one table
''' style.
''' </summary>
Private Sub NextRightCell()
    If Me.CurrentCell.ColumnNumber < TableStyles(0).GridColumnStyles.Count Then
        For i As Integer = Me.CurrentCell.ColumnNumber + 1 To TableStyles(0).GridColumnStyles.Count - 1
            ' Exact Name comparison, so a derived column class with another name counts as a
            ' different type.
            If TableStyles(0).GridColumnStyles.Item(i).GetType.Name <> "DataGridTextColumn" AndAlso TableStyles(0).GridColumnStyles.Item(i).GetType.Name <> "DataGridBooleanColumn" Then
                Me.CurrentCell = New DataGridCell(Me.CurrentCell.RowNumber, i)
                Exit Sub
            End If
        Next
    End If

End Sub

Private Sub NextLeftCell()
    ' Integer to Boolean: column 0 is false, so nothing happens at the leftmost column.
    If Me.CurrentCell.ColumnNumber Then
        For i As Integer = Me.CurrentCell.ColumnNumber - 1 To 0 Step -1
            ' Stops at the nearest column whose style type name isn't
            ' DataGridNoActiveCellColumn.
            If TableStyles(0).GridColumnStyles.Item(i).GetType.Name <> "DataGridNoActiveCellColumn" Then
                Me.CurrentCell = New DataGridCell(Me.CurrentCell.RowNumber, i)
                Exit Sub
            End If
        Next
    End If

End Sub
''' <summary>
''' Selectes (focus) the row.
''' </summary>
''' <param name="row">The row to select.</param>
''' <remarks>This method also raise the RowChanged event of the bindingmanger.</remarks>
Public Sub SelectRow(ByVal row As Integer)
    ' With no data source or no rows nothing changes and SelectionChanged isn't raised.
    If DataSource Is Nothing Then Return
    If Me.BindingContext(DataSource, DataMember).Count = 0 Then 'if there are no rows then just return                
        Exit Sub
    End If
    'If mechanism used to select selRow
    Dim j As Integer
    ' NoSelect clears every selected row except row, leaves row's own state, and returns
    ' without moving the current row or raising SelectionChanged.
    If Mode = SelectionMode.NoSelect Then
        For j = 0 To Me.BindingContext(DataSource, DataMember).Count - 1
            If Me.IsSelected(j) Then
                If Not j = row Then
                    Me.UnSelect(j)
                End If
            End If
        Next
        Exit Sub
    End If

    ' Only SingleSelect clears other rows; in MultiSelect row is added to the existing
    ' selection.
    If Mode = SelectionMode.SingleSelect Then
        'First, select all non-selected items
        For j = 0 To Me.BindingContext(DataSource, DataMember).Count - 1
            If Me.IsSelected(j) Then
                If Not j = row Then 'Unselect all selected rows except the one we want to select, to deal with the bug in the setselected method
                    Me.UnSelect(j)
                End If
            End If
        Next
    End If
    ' The current row is set before highlighting so the binding position follows the selected
    ' row. Only another row is set: Mono's grid tells of a current cell change when the row it
    ' already has after a new data source is set again, and refuses to set it before its handle
    ' is made (a grid on a tab page not yet shown).
    If CurrentRowIndex <> row Then Me.CurrentRowIndex = row
    ' MyBase, not Me: the Select overload below calls SelectRow, so Me.Select here would
    ' recurse without end. A row already selected is left as it is: Mono's grid repaints it
    ' again, and the repaint (DataGrid_Invalidated) would select it again without end.
    If Not IsSelected(row) Then MyBase.Select(row)

    ' Raised once per call, so loops that call SelectRow raise it once per row.
    RaiseEvent SelectionChanged()
End Sub

''' <summary>
''' Selectes (focus) the row.
''' </summary>
''' <param name="value">The row to select.</param>
''' <remarks>This method is default related to the problem, that the DataGrid UnSelect method doesnt unselect 
''' other selected rows.</remarks>
Public Overloads Sub [Select](ByVal value As Integer)
    ' Routes every Select call through SelectRow so the mode rules and SelectionChanged apply.
    Me.SelectRow(value)

End Sub

Private Sub DataGrid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
    If mMode = SelectionMode.MultiSelect Then
        Dim info As DataGrid.HitTestInfo = Me.HitTest(New Point(e.X, e.Y))

        If info.Type = DataGrid.HitTestType.Cell Then
            ' Exact equality: with Ctrl and Shift both held neither branch runs.
            If Control.ModifierKeys = Keys.Control Then
                'CNTL key is down select, and ADD it to the collection
                Dim bfound As Boolean = 0

                Dim s As Integer
                ' Re-selects each row held at MouseDown except the clicked one, restoring the
                ' set the base click may have cleared; bfound marks the clicked row as already
                ' selected.
                For s = 0 To mSelectedRows.Count - 1
                    'Check if the row is already selected
                    If info.Row = mSelectedRows.Item(s) Then
                        bfound = True
                    Else
                        'If we add a new one re-select the ones selected before
                        Me.SelectRow(CType(mSelectedRows.Item(s), Integer))
                    End If
                Next

                If Not bfound Then
                    Me.SelectRow(info.Row) 'ADD the row to the selection
                Else
                    ' A clicked row that was already selected is toggled off.
                    Me.UnSelect(info.Row) 'toggle select/unselect
                End If
            ElseIf Control.ModifierKeys = Keys.Shift Then
                'SHIFT is down, select and make everything in between selected
                Dim minSelRow As Integer = 99999
                Dim maxSelRow As Integer = 0

                Dim s, t As Integer
                ' Example: rows 2 and 4 held; Shift-click row 7 selects 2 to 7, Shift-click
                ' row 0 selects 0 to 4, and a click on row 3 changes nothing.
                For s = 0 To mSelectedRows.Count - 1
                    If mSelectedRows.Item(s) < minSelRow Then minSelRow = mSelectedRows.Item(s)
                    If mSelectedRows.Item(s) > maxSelRow Then maxSelRow = mSelectedRows.Item(s)
                Next

                'If we select BELOW the max select everything below and make it selected
                If (info.Row > maxSelRow) Then
                    For t = minSelRow To info.Row
                        Me.SelectRow(t)
                    Next
                    'If we select ABOVE the min select everything above and make it selected
                ElseIf (info.Row < minSelRow) Then
                    For t = info.Row To maxSelRow
                        Me.SelectRow(t)
                    Next
                End If
            ElseIf Control.ModifierKeys = Keys.None Then
                ' A plain click marks the clicked row alone: neither grid marks a row on a cell
                ' click (Mono's keeps the rows marked before), so the window's add takes none.
                ResetSelection()
                Me.SelectRow(info.Row)
            End If
        End If
    End If
End Sub

' Clear ArrayList of selected items on MouseDown event so on Mouse up the collection
' of selected items contains only items selected by user and not ones selected by
' DataGrid.  In other words SelectionChanged shouldn't fire when selection
' changed by DataGrid after mouse up occurs but shouldn't fire if user selects
' the same item again.
' For example in herarhical grids selection can change after mouse down event
' occurs so even if user clicks on already selected row
Private Sub DataGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
    If mMode = SelectionMode.MultiSelect Then
        mSelectedRows.Clear()
        ' Needs both DataSource and DataMember set; otherwise the list stays empty.
        If Not (Me.DataSource Is Nothing) AndAlso Not (Me.DataMember Is Nothing) Then
            Dim i As Integer

            For i = 0 To Me.BindingContext(Me.DataSource, Me.DataMember).Count - 1
                If Me.IsSelected(i) Then
                    mSelectedRows.Add(i)
                End If
            Next i
        End If
    End If
End Sub

''' <summary>
''' Scrolls the grid to the position of the selected row.
''' </summary>
''' <param name="row">The row the DataGrid will be scrolled to.</param>
''' <remarks>Force VerticalScroll</remarks>
Public Sub ScrollToRow(ByVal row As Integer)
    If Me.DataSource Is Nothing Then Return
    ' Calls the base scroll handler directly with row as the scroll event's new value, at most the
    ' first row that still shows the last one (Mono's grid scrolls past it, Windows' does not).
    If ListManager IsNot Nothing Then row = Math.Max(0, Math.Min(row, ListManager.Count - VisibleRowCount))
    GridVScrolled(Me, New System.Windows.Forms.ScrollEventArgs(ScrollEventType.LargeIncrement, row))
End Sub

''' <summary>
''' Handles the Invalidated event, to select the cell when one is selected.
''' </summary>
''' <remarks>When the user select a cell, this method will intercept the click.</remarks>
Private Sub DataGrid_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles MyBase.Invalidated
    ' Runs on every invalidation; any exception in here is discarded.
    Try
        If Me.TableStyles.Count = 0 Then
            Exit Sub
        End If

        Dim i As Integer = 0
        Dim bHasRW As Boolean = False

        If Me.TableStyles.Count > 0 Then
            For i = 0 To Me.TableStyles(0).GridColumnStyles.Count - 1
                ' bHasRW is true when any column of the first table style is editable.
                If (Me.TableStyles(0).GridColumnStyles(i).ReadOnly = False) Then
                    bHasRW = True
                    Exit For
                End If
            Next i

            If Not Me.Mode = SelectionMode.NoSelect Then
                If Me.Mode = SelectionMode.SingleSelect Then
                    If Not Me.VisibleRowCount <= 0 Then
                        If Me.TableStyles.Count > 0 AndAlso bHasRW = False AndAlso Me.DataSource IsNot Nothing Then
                            ' Only when every column is read-only is the current cell's row
                            ' re-selected, keeping the whole row highlighted; each pass raises
                            ' SelectionChanged. It is done once the grid's own work is over:
                            ' Mono's grid repaints rows while it walks its selected rows. The row is
                            ' the current one when it runs: a row taken earlier would select back a
                            ' row the user has left, and the two would select each other without end.
                            Me.BeginInvoke(New MethodInvoker(Sub() SelectRow(Me.CurrentCell.RowNumber)))
                        End If
                    Else
                        'nothing to select
                    End If
                Else
                    'the event for an item selection is done elsewhere for multiselect
                End If
            Else
                'do nothing the grid is a nonselectable amigo
            End If
        End If

    Catch ex As Exception
        'caused by effort to deselect item at row 0
    End Try


End Sub

Protected Overrides Sub OnLayout(ByVal levent As System.Windows.Forms.LayoutEventArgs)
    ' The header height is set before the base layout measures the grid.
    setColumnHeaderSize()
    MyBase.OnLayout(levent)
End Sub

Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
    ' Mono's DataGrid ends the edit of its list manager on leaving, also while no data source gives it one.
    Try
        MyBase.OnLeave(e)
    Catch ex As NullReferenceException When ListManager Is Nothing
    End Try
End Sub

Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
    ' A read-only grid adds no row. Mono's DataGrid, entered, edits the cell of the new row its list allows, also where
    ' a read-only grid of an empty list shows none (it has no such cell): its list allows none then.
    Dim view As DataView = TryCast(If(ListManager Is Nothing, Nothing, ListManager.List), DataView)
    If [ReadOnly] AndAlso view IsNot Nothing AndAlso view.Count = 0 Then view.AllowNew = False
    MyBase.OnEnter(e)
End Sub

Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
    Try
        ' Also reapplied before each paint; exceptions from painting are discarded.
        setColumnHeaderSize()
        MyBase.OnPaint(e)
    Catch ex As Exception

    End Try

End Sub

Private Sub setColumnHeaderSize()
    Try
        If Not Me Is Nothing Then
            ' The plain DataGrid only supplies System.Windows.Forms.DataGrid as the type;
            ' GetField with NonPublic does not return private fields declared on a base class,
            ' so this subclass's own type would find nothing.
            Dim dg As New System.Windows.Forms.DataGrid
            Dim info As System.Reflection.FieldInfo


            info = dg.GetType.GetField("headerFontHeight", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

            ' If the field isn't present the height is left unchanged.
            If Not info Is Nothing Then

                Dim bold As Integer
                bold = info.GetValue(Me)


                ' Negative heights are ignored and the current value kept.
                If Me.ColumnHeaderHeight >= 0 Then
                    info.SetValue(Me, Me.ColumnHeaderHeight)

                End If

            End If

        End If

    Catch ex As Exception
        Throw ex

    End Try

End Sub


''' <summary>
''' Gets the count of selected rows.
''' </summary>
''' <remarks>This property only works with multiple selection.</remarks>
Public ReadOnly Property SelectedRowCount() As Integer
    Get
        Dim _rowsSelected As Integer = 0
        Dim i As Integer

        ' Counts in any mode, checking each row index below RowCount.
        For i = 0 To Me.RowCount - 1
            If Me.IsSelected(i) Then
                _rowsSelected = _rowsSelected + 1
            End If
        Next

        Return _rowsSelected
    End Get
End Property

''' <summary>
''' Gets the total rows of the grid.
''' </summary>
Public ReadOnly Property RowCount() As Integer
    Get
        Dim i As Integer
        Try
            ' Binds on DataSource and DataMember; any exception, including no data
            ' source, yields 0.
            i = Me.BindingContext(Me.DataSource, Me.DataMember).Count
        Catch ex As Exception
            i = 0
        End Try
        Return i
    End Get
End Property

Public Function RowWasClicked() As Boolean
    ' Uses the current mouse position, not an event's, so it is only meaningful when called
    ' right after a click.
    Dim pt As Point = Me.PointToClient(System.Windows.Forms.Control.MousePosition)
    Dim mynResults As DataGrid.HitTestInfo = Me.HitTest(pt.X, pt.Y)
    ' HitTest gives -1 for areas outside any row, which returns False.
    If mynResults.Row >= 0 And mynResults.Row < Me.RowCount Then
        Return True
    Else
        Return False
    End If

End Function

End Class

'*********************************
'
' DataGridComboBoxColumn Class
'
'*********************************
Public Class DataGridComboBoxColumn
Inherits System.Windows.Forms.ComboBox
Public isInEditOrNavigateMode As Boolean = True

End Class
