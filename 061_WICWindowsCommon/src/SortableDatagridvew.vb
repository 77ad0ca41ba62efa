''' <summary>
''' DataGridView that sorts bound rows by rewriting the row order of the underlying DataTable, hides
''' rows that fail a filter, and outlines cells that carry error text. A header click picks a
''' direction, builds a RowDisplayTextComparer and passes it to Sort. Sort orders the grid rows and
''' hands them to SortBindingSource or SortDataview, depending on DataSource. Both rebuild the table
''' in that order: the sorted rows first, then the others. FilterGrid stores its criteria in
''' mDicFilter and remembers the KeyColumnName values of the rows it hid in lstInvisible.
''' DataBindingComplete can then hide those rows again once a rebind, such as the one a sort causes,
''' makes every row visible.
''' </summary>
Public Class SortableDatagridvew
    Inherits DataGridView
    Private mKeyColumnName As String = Nothing
    Public WriteOnly Property KeyColumnName() As String
        Set(ByVal value As String)
            ' Names the column Getkey reads. If it names no column of the bound row, Getkey
            ' returns an empty string, and hidden rows are then not remembered for hiding again.
            mKeyColumnName = value
        End Set
    End Property

    Public Sub New()

        ' Columns added after construction get this mode the first time their header is clicked.
        For Each col As DataGridViewColumn In Me.Columns
            col.SortMode = DataGridViewColumnSortMode.Programmatic
        Next

        Me.RowHeadersVisible = False
        Me.StandardTab = True
        Me.AllowUserToOrderColumns = False
        Me.AllowUserToResizeRows = False
        Me.ShowCellErrors = False
    End Sub
    ''' <summary>
    ''' Raised only by the header-click handler after a successful sort, not by direct calls to
    ''' Sort.
    ''' </summary>
    Public Event Sorted As SortedEventHandler

#Region "Custom Sort"
    ''' <summary>
    ''' Copies the grid rows into a list, orders it with the comparer and rebuilds the bound table
    ''' in that order. An empty grid returns before DataSource is read. The branch is chosen by the
    ''' exact runtime type name of DataSource, so any other source type, including subclasses with
    ''' their own names, throws.
    ''' </summary>
    Public Sub Sort(ByVal comparer As IComparer(Of DataGridViewRow))
        Dim lst As New List(Of DataGridViewRow)
        For Each r As DataGridViewRow In Me.Rows
            lst.Add(r)
        Next
        If (lst.Count() = 0) Then Exit Sub

        lst.Sort(comparer)
        Select Case Me.DataSource.GetType.Name
            Case GetType(BindingSource).Name
                SortBindingSource(lst)
            Case GetType(DataView).Name
                SortDataview(lst)
            Case Else
                Throw New Exception("Binding not yet supported")
        End Select
    End Sub
    ''' <summary>
    ''' The table's physical row order becomes the sort, which the view shows as long as it has no
    ''' Sort expression of its own.
    ''' </summary>
    Private Sub SortDataview(ByVal sortedRows As List(Of DataGridViewRow))
        Dim dv As DataView = DirectCast(Me.DataSource, DataView)
        Dim mdt As DataTable = dv.Table.Clone
        ' Holds the DataRow references already copied, so each table row is imported exactly once.
        ' For example, with table rows A, B, C, D and a grid showing C, A, the new order is C, A,
        ' B, D.
        Dim lstShown As New HashSet(Of DataRow)

        For Each rp As DataGridViewRow In sortedRows
            ' The new-row placeholder has no bound item and is skipped.
            If (rp.DataBoundItem IsNot Nothing) Then
                mdt.ImportRow((TryCast(rp.DataBoundItem, DataRowView)).Row)
                lstShown.Add((TryCast(rp.DataBoundItem, DataRowView)).Row)
            End If
        Next
        ' Rows outside the view, including deleted ones, follow in their current order.
        For Each dr As DataRow In dv.Table.Rows
            If Not lstShown.Contains(dr) Then mdt.ImportRow(dr)
        Next

        ' Clearing and re-importing replaces every DataRow object. Anything still holding one of
        ' the old rows holds a detached row, but ImportRow carries each row's values and RowState
        ' over.
        dv.Table.Rows.Clear()
        For Each dr As DataRow In mdt.Rows
            dv.Table.ImportRow(dr)
        Next

    End Sub

    ''' <summary>
    ''' Works like SortDataview, but reaches the DataView through the binding source's current item.
    ''' It also keeps the sorted grid rows so that their visibility, for example rows hidden by
    ''' FilterGrid, can be copied by position onto the rows recreated by the re-import.
    ''' </summary>
    Private Sub SortBindingSource(ByVal sortedRows As List(Of DataGridViewRow))
        Dim bs As BindingSource = CType(Me.DataSource, BindingSource)
        Dim rowCount As Integer
        ' Requires the current item to be a DataRowView. Any other list type fails this cast, and
        ' the error is reported by the caller's message box.
        Dim dv As DataView = DirectCast(DirectCast(bs.Current, DataRowView).DataView, DataView)
        Dim lstInvisible As List(Of Integer)
        Dim mdt As DataTable = dv.Table.Clone
        Dim lstShown As New HashSet(Of DataRow)
        Dim importedRows As New List(Of DataGridViewRow)


        lstInvisible = New List(Of Integer)
        For Each rp As DataGridViewRow In sortedRows
            If (rp.DataBoundItem IsNot Nothing) Then
                mdt.ImportRow((CType(rp.DataBoundItem, DataRowView)).Row)
                lstShown.Add((CType(rp.DataBoundItem, DataRowView)).Row)
                importedRows.Add(rp)
            End If
        Next
        ' Rows outside the view, including deleted ones, follow in their current order.
        For Each dr As DataRow In dv.Table.Rows
            If Not lstShown.Contains(dr) Then mdt.ImportRow(dr)
        Next
        dv.Table.Rows.Clear()
        ' The grid cannot hide a row that holds the current cell, so the current cell is cleared
        ' before rows are rebuilt and hidden.
        Me.CurrentCell = Nothing
        rowCount = 0
        ' Each ImportRow adds the grid row at index rowCount, matching the sorted grid row at the
        ' same position. For example, if the sorted rows are C (hidden) and A (visible), the new
        ' row 0 is hidden after C is imported.
        For Each dr As DataRow In mdt.Rows
            dv.Table.ImportRow(dr)
            ' Binding is suspended around each visibility change because the row at the currency
            ' manager's position cannot be made invisible while binding is active.
            bs.SuspendBinding()
            ' Table rows past the sorted grid rows were not shown in the grid, so their visibility
            ' is left unchanged.
            If (rowCount < importedRows.Count AndAlso importedRows(rowCount).Visible = False) Then
                Me.Rows(rowCount).Visible = False
            End If
            bs.ResumeBinding()
            rowCount = rowCount + 1
        Next
        ' After every suspend and resume is done, the first row's visibility is set once more from
        ' the first sorted row.
        If importedRows.Count > 0 Then Me.Rows(0).Visible = importedRows(0).Visible

    End Sub

    Private Sub SortableDatagridvew_BindingContextChanged(sender As Object, e As EventArgs) Handles Me.BindingContextChanged

    End Sub

#End Region
    ''' <summary>
    ''' Compares rows by the formatted text of one or more columns in turn, moving to the next
    ''' column only on a tie. Numeric parsing is used for Decimal and Integer columns.
    ''' </summary>
    Class RowDisplayTextComparer
        Implements IComparer(Of DataGridViewRow), _
                   IComparer

        Private mlst As New List(Of String)
        ''' <summary>
        ''' Shared, so every comparer instance uses the direction of whichever instance was
        ''' constructed last.
        ''' </summary>
        Private Shared SortModifier As Integer = 1
        Public Sub New(ByVal sortDirection As ComponentModel.ListSortDirection, ByVal columnName As String)
            If sortDirection = ComponentModel.ListSortDirection.Descending Then
                SortModifier = -1
            Else
                SortModifier = 1
            End If
            mlst.Add(columnName)
        End Sub
        ''' <summary>
        ''' Always ascending. The list must hold at least one column name, because Cmp reads its
        ''' first entry.
        ''' </summary>
        Public Sub New(ByVal lst As List(Of String))
            mlst = lst
            SortModifier = 1
        End Sub
        Public Function Compare(ByVal x As DataGridViewRow, ByVal y As DataGridViewRow) As Integer Implements System.Collections.Generic.IComparer(Of System.Windows.Forms.DataGridViewRow).Compare
            ' Multiplying by -1 reverses the order. Ties stay at 0.
            Return Cmp(x, y, mlst) * SortModifier
        End Function
        Private Function Cmp(ByVal x As DataGridViewRow, ByVal y As DataGridViewRow, ByVal lst As List(Of String)) As Integer
            Dim iReturn As Integer
            Dim col As DataGridViewColumn
            Dim colName As String = lst(0)
            col = x.DataGridView.Columns(colName)

            ' Combo-box columns and columns without a value type compare their displayed text, so
            ' a combo column sorts by the label shown rather than the stored value.
            If col.ValueType Is Nothing OrElse col.GetType.Name = GetType(DataGridViewComboBoxColumn).Name Then
                iReturn = String.Compare(x.Cells(colName).FormattedValue.ToString(), y.Cells(colName).FormattedValue.ToString())
            Else
                Select Case col.ValueType.Name
                    ' Parsing the formatted text gives numeric order where text order would not.
                    ' For example, "12.5" ranks above "9" here, although it ranks below it as a
                    ' string. Text that fails to parse counts as 0.
                    Case GetType(Decimal).Name
                        Dim mx, my As String
                        Dim musd, mysd As Decimal
                        mx = x.Cells(colName).FormattedValue.ToString()
                        my = y.Cells(colName).FormattedValue.ToString()
                        musd = 0.0
                        mysd = 0.0
                        Decimal.TryParse(mx, musd)
                        Decimal.TryParse(my, mysd)
                        If musd = mysd Then
                            iReturn = 0
                        End If
                        If musd > mysd Then
                            iReturn = 1
                        End If
                        If musd < mysd Then
                            iReturn = -1
                        End If
                    ' Default integer parsing accepts no group separators, so formatted text such
                    ' as "1,234" fails to parse and ranks as 0.
                    Case GetType(Integer).Name
                        Dim mx, my As String
                        Dim musd, mysd As Integer
                        mx = x.Cells(colName).FormattedValue.ToString()
                        my = y.Cells(colName).FormattedValue.ToString()
                        musd = 0
                        mysd = 0
                        Integer.TryParse(mx, musd)
                        Integer.TryParse(my, mysd)
                        If musd = mysd Then
                            iReturn = 0
                        End If
                        If musd > mysd Then
                            iReturn = 1
                        End If
                        If musd < mysd Then
                            iReturn = -1
                        End If
                    Case Else
                        ' Other types, dates included, compare their formatted text with a
                        ' culture-aware string comparison.
                        iReturn = String.Compare(x.Cells(colName).FormattedValue.ToString(), y.Cells(colName).FormattedValue.ToString())
                End Select

            End If
            If iReturn <> 0 Then
                Return iReturn
            Else
                ' A tie on the last listed column means the rows are equal.
                If lst.Count = 1 Then
                    Return iReturn
                End If
                ' Works on a copy with the first name removed, so the comparer's own list is never
                ' altered. For example, with ["Name", "Date"], a tie on Name is settled by Date.
                Dim lst2 = lst.ToArray.ToList
                lst2.RemoveAt(0)
                Return Me.Cmp(x, y, lst2)
            End If
        End Function

        Private Function IComparer_Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            ' Non-row arguments become Nothing before the typed comparison.
            Return Compare(TryCast(x, DataGridViewRow), TryCast(y, DataGridViewRow))
        End Function
    End Class
    ''' <summary>
    ''' Column names whose first header click sorts descending instead of ascending.
    ''' </summary>
    Private mDefaultDescendingSort As New List(Of String)
    Public Sub ColumnDefaultIsDescendingSort(ByVal name As String)
        mDefaultDescendingSort.Add(name)
    End Sub
    ''' <summary>
    ''' Commits any edit, works out the new direction, clears the other columns' glyphs, sorts and
    ''' raises Sorted. Any failure is shown in a message box, and Sorted is then not raised.
    ''' </summary>
    Public Overridable Shadows Sub dgv_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles Me.ColumnHeaderMouseClick
        Try

            Dim col As DataGridViewColumn
            Dim sort As ComponentModel.ListSortDirection


            If Me.Columns.Count() <= e.ColumnIndex Then Exit Sub
            col = Me.Columns(e.ColumnIndex)
            ' The pending edit is committed to both the grid and the DataRowView so that ImportRow
            ' copies the edited value. If the current cell cannot be cleared, for example because
            ' validation refuses to let it go, the sort is abandoned.
            If Me.CurrentCell IsNot Nothing Then
                Dim row As DataGridViewRow = Me.Rows(Me.CurrentCell.RowIndex)
                Dim drv As DataRowView = row.DataBoundItem
                Me.EndEdit()
                drv.EndEdit()
                Try
                    Me.CurrentCell = Nothing
                Catch ex As Exception
                    Exit Sub
                End Try

            End If

            If col.SortMode <> DataGridViewColumnSortMode.Programmatic Then col.SortMode = DataGridViewColumnSortMode.Programmatic

            sort = ComponentModel.ListSortDirection.Ascending
            If mDefaultDescendingSort.Contains(col.Name) Then sort = ComponentModel.ListSortDirection.Descending
            ' An existing glyph flips the direction: Ascending maps to 1 (Descending) and
            ' Descending maps to 0 (Ascending). So repeated clicks alternate, and the default only
            ' applies while the column has no glyph.
            If col.HeaderCell.SortGlyphDirection <> SortOrder.None Then sort = CType(If(col.HeaderCell.SortGlyphDirection = SortOrder.Ascending, 1, 0), ComponentModel.ListSortDirection)
            ' Clearing the other glyphs means a later click on any other column starts again from
            ' its own default direction.
            For Each c As DataGridViewColumn In Me.Columns
                If (c.Index <> col.Index) Then
                    c.HeaderCell.SortGlyphDirection = SortOrder.None
                End If
            Next

            Me.Sort(New RowDisplayTextComparer(sort, col.Name))
            col.HeaderCell.SortGlyphDirection = If(sort = ComponentModel.ListSortDirection.Ascending, SortOrder.Ascending, SortOrder.Descending)
            RaiseEvent Sorted(Me, e)
        Catch ex As Exception
            MsgBox("Sort Error in DataGridView" & vbCrLf & vbCrLf & ex.ToString())
        End Try

    End Sub

    Private Sub SortableDatagridvew_ColumnHeaderMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Me.ColumnHeaderMouseDoubleClick

    End Sub

#Region "Filter"

    ''' <summary>
    ''' Maps column names to the value each row's cell must equal for the row to stay visible.
    ''' </summary>
    Private mDicFilter As New Dictionary(Of String, Object)
    Dim lstInvisible As New List(Of String) 'previously invisibile rows, next time , lets show them - or filter will not work properly
    ''' <summary>
    ''' Each call replaces the previous filter, and an empty dictionary shows every row. Matching
    ''' rows and the new row are shown, while the others are hidden and their keys recorded. The
    ''' current cell is cleared first, because its row could not be hidden otherwise. It is then
    ''' restored to the same row, or to the nearest visible row above it.
    ''' </summary>
    Public Sub FilterGrid(dic As Dictionary(Of String, Object))
        Dim intId As Integer
        Dim lastId As Integer
        Dim iRowIndex, iCellIndex As Integer
        Dim key As String

        Dim rowKey As String
        lstInvisible.Clear()
        mDicFilter.Clear()

        For Each s As String In dic.Keys
            mDicFilter.Add(s, dic(s))
        Next

        ' When there is no current cell, CurrentCellAddress is (-1, -1).
        iRowIndex = Me.CurrentCellAddress.Y
        lastId = -1
        iCellIndex = Me.CurrentCellAddress.X
        If Me.CurrentCell Is Nothing Then iCellIndex = -1
        Me.CurrentCell = Nothing
        For Each r As DataGridViewRow In Me.Rows
            If r.IsNewRow OrElse Me.RowMatchesSearchCriteria(r) Then
                r.Visible = True
                lastId = r.Index
            Else
                r.Visible = False
                rowKey = Getkey(r)
                If rowKey <> "" Then lstInvisible.Add(rowKey)
                ' lastId is the index of the last visible row seen so far. For example, if row 0
                ' stays visible and the current row 1 is hidden, the cell moves to row 0. With no
                ' visible row above it, the index is -1 and no cell is restored.
                If r.Index = iRowIndex Then iRowIndex = lastId 'since the row we were on is disappearing
            End If
        Next

        If iRowIndex <= Me.Rows.Count And iCellIndex >= 0 AndAlso iRowIndex >= 0 Then
            Me.CurrentCell = Me(iCellIndex, iRowIndex)
        End If

    End Sub

    Private Function Getkey(R As DataGridViewRow) As String
        Try
            ' Any failure reading the key column yields an empty string, so that row is never
            ' recorded in lstInvisible.
            Return CType(R.DataBoundItem, DataRowView)(mKeyColumnName)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' A row matches only if every criterion holds, and an empty filter matches every row. Each key
    ''' must be a column name of the grid. DBNull matches only DBNull, and other values are compared
    ''' with the late-bound Object &lt;&gt; operator.
    ''' </summary>
    Public Function RowMatchesSearchCriteria(R As DataGridViewRow) As Boolean

        For Each s As String In mDicFilter.Keys
            Dim v As Object = R.Cells(s).Value
            If IsDBNull(v) OrElse IsDBNull(mDicFilter(s)) Then
                If Not (IsDBNull(v) AndAlso IsDBNull(mDicFilter(s))) Then Return False
            ElseIf (v <> mDicFilter(s)) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' A list reset, such as the clear and re-import done by a sort, recreates rows as visible.
    ''' This hides again every row whose key the last FilterGrid recorded. Binding is suspended
    ''' around each change so that the row at the currency position can be hidden too.
    ''' </summary>
    Private Sub SortableDatagridvew_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles Me.DataBindingComplete
        Try
            If lstInvisible.Count > 0 Then
                For Each r As DataGridViewRow In Me.Rows
                    If (r.Visible AndAlso lstInvisible.Contains(Getkey(r))) Then
                        Dim bm As BindingManagerBase = Me.BindingContext(DataSource, DataMember)
                        bm.SuspendBinding()
                        r.Visible = False
                        bm.ResumeBinding()
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox("Sort Binding Complete Error in DataGridView" & vbCrLf & vbCrLf & ex.ToString())
        End Try
    End Sub
#End Region

#Region "Paint"
    ''' <summary>
    ''' Colour and pen width of the outline drawn around cells that carry error text.
    ''' </summary>
    Private mHaloColor As System.Drawing.Color = Color.Orange
    Private mHaloThickness As Integer = 2


    ''' <summary>
    ''' Outlines editable cells that have error text while the grid's own error icons are off, which
    ''' the constructor sets. The base call runs first, so CellPainting handlers can paint the cell
    ''' themselves and set Handled, which skips the outline.
    ''' </summary>
    Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
        'halo an invalid control
        Try

            ' Header cells have index -1 and skip both the outline and the base call, so
            ' CellPainting handlers never see them.
            If e.RowIndex >= 0 AndAlso e.RowIndex <= Me.RowCount AndAlso e.ColumnIndex >= 0 Then
                MyBase.OnCellPainting(e)
                If (e.Handled = False) Then
                    Dim cell As DataGridViewCell = Me.Rows(e.RowIndex).Cells(e.ColumnIndex)
                    If cell.ReadOnly = False AndAlso cell.OwningColumn.ReadOnly = False Then
                        If Me.ShowCellErrors = False AndAlso _
                           cell.ErrorText IsNot Nothing AndAlso _
                           cell.ErrorText.Length > 0 AndAlso _
                           cell.OwningRow.IsNewRow = False AndAlso _
                           cell.IsInEditMode = False Then
                            ' The cell is painted in full first and the outline drawn over it.
                            ' Setting Handled stops the default painting from drawing over the
                            ' outline.
                            e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                            Dim rectH As Rectangle
                            ' The inset keeps the stroke inside the cell. For example, a 100 by 20
                            ' cell with thickness 2 gives a rectangle 97 wide and 18 high,
                            ' starting one pixel in.
                            rectH = New Rectangle(e.CellBounds.X + 1, e.CellBounds.Y, e.CellBounds.Width - mHaloThickness - 1, e.CellBounds.Height - mHaloThickness)
                            Using p As Pen = New Pen(mHaloColor, mHaloThickness)
                                e.Graphics.DrawRectangle(p, rectH)
                            End Using
                            e.Handled = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any painting error is shown in a message box instead of being raised.
            MsgBox("Paint Error in DataGridView" & vbCrLf & vbCrLf & ex.ToString())
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Same shape as EventHandler. The header-click handler passes its mouse event arguments.
    ''' </summary>
    Public Delegate Sub SortedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
End Class
