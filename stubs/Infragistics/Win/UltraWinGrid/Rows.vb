' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinGrid: rows and cells. A grid row is a DataGridViewRow underneath and
' its cells are the DataGridViewCells; a combo row is an item of the combo's list, its cells the
' item's property values.

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>
    ''' Each grid row wraps a DataGridViewRow and each combo row a list position of its UltraCombo,
    ''' and nearly every member branches on which of the two is set; cells are made once per column
    ''' and cached in the row, so repeated lookups give the same UltraGridCell.
    ''' </summary>
    Public Class UltraGridRow
        Friend ReadOnly mGrid As UltraGrid
        Friend ReadOnly mDgvRow As DataGridViewRow
        Friend ReadOnly mCombo As UltraCombo
        Private ReadOnly mListIndex As Integer
        Private mCells As CellsCollection
        Private ReadOnly mCellCache As New Dictionary(Of UltraGridColumn, UltraGridCell)
        Private ReadOnly mAppearance As AppearanceHolder

        Friend Sub New(ByVal grid As UltraGrid, ByVal row As DataGridViewRow)
            mGrid = grid
            mDgvRow = row
            mAppearance = New AppearanceHolder(AddressOf AppearanceSet)
        End Sub

        Friend Sub New(ByVal combo As UltraCombo, ByVal listIndex As Integer)
            mCombo = combo
            mListIndex = listIndex
            mAppearance = New AppearanceHolder(AddressOf AppearanceSet)
        End Sub

        Public ReadOnly Property Band() As UltraGridBand
            Get
                If mGrid IsNot Nothing Then Return mGrid.DisplayLayout.FirstBand()
                Return mCombo.DisplayLayout.FirstBand()
            End Get
        End Property

        Public ReadOnly Property Cells() As CellsCollection
            Get
                If mCells Is Nothing Then mCells = New CellsCollection(Me)
                Return mCells
            End Get
        End Property

        Friend Function CellFor(ByVal column As UltraGridColumn) As UltraGridCell
            If column Is Nothing Then Return Nothing
            Dim c As UltraGridCell = Nothing
            If Not mCellCache.TryGetValue(column, c) Then
                c = New UltraGridCell(Me, column)
                mCellCache(column) = c
            End If
            Return c
        End Function

        Friend Function CellFor(ByVal dc As DataGridViewColumn) As UltraGridCell
            For Each col As UltraGridColumn In Band.Columns
                If col.mDgvColumn Is dc Then Return CellFor(col)
            Next
            Return Nothing
        End Function

        Public ReadOnly Property Index() As Integer
            Get
                If mDgvRow IsNot Nothing Then Return mDgvRow.Index
                Return mListIndex
            End Get
        End Property

        Public ReadOnly Property ListIndex() As Integer
            Get
                Return Index
            End Get
        End Property

        Public ReadOnly Property VisibleIndex() As Integer
            Get
                ' Gives the same number as Index even when earlier rows are hidden, unlike
                ' Infragistics, where VisibleIndex counts only the visible rows.
                Return Index
            End Get
        End Property

        ''' <summary>The data item behind the row (a DataRowView for a table).</summary>
        Public ReadOnly Property ListObject() As Object
            Get
                If mDgvRow IsNot Nothing Then Return mDgvRow.DataBoundItem
                Return mCombo.ItemAt(mListIndex)
            End Get
        End Property

        Public ReadOnly Property IsAddRow() As Boolean
            Get
                Return mDgvRow IsNot Nothing AndAlso mDgvRow.IsNewRow
            End Get
        End Property

        Public ReadOnly Property IsActiveRow() As Boolean
            Get
                If mDgvRow IsNot Nothing Then Return mGrid.CurrentRow Is mDgvRow
                Return mCombo.SelectedIndex = mListIndex
            End Get
        End Property

        Public Property Activated() As Boolean
            Get
                Return IsActiveRow
            End Get
            Set(ByVal value As Boolean)
                If value Then Activate()
            End Set
        End Property

        Public Property Active() As Boolean
            Get
                Return IsActiveRow
            End Get
            Set(ByVal value As Boolean)
                If value Then Activate()
            End Set
        End Property

        Public Property Selected() As Boolean
            Get
                If mDgvRow IsNot Nothing Then Return mDgvRow.Selected
                Return mCombo.SelectedIndex = mListIndex
            End Get
            Set(ByVal value As Boolean)
                If mDgvRow IsNot Nothing Then
                    mDgvRow.Selected = value
                ElseIf value Then
                    mCombo.SelectedIndex = mListIndex
                End If
            End Set
        End Property

        Public Property Hidden() As Boolean
            Get
                If mDgvRow IsNot Nothing Then Return Not mDgvRow.Visible
                Return mCombo.IsHidden(mListIndex)
            End Get
            Set(ByVal value As Boolean)
                If mCombo IsNot Nothing Then
                    mCombo.SetHidden(mListIndex, value)
                    Return
                End If
                If mDgvRow.Visible = Not value Then Return
                Try
                    mDgvRow.Visible = Not value
                Catch ex As InvalidOperationException
                    ' The current row of a bound grid cannot be hidden: move off it first.
                    mGrid.CurrentCell = Nothing
                    mDgvRow.Visible = Not value
                End Try
            End Set
        End Property

        Public Property Tag() As Object
            Get
                If mDgvRow IsNot Nothing Then Return mDgvRow.Tag
                ' A combo row gives Nothing here and drops any value set, unlike Infragistics,
                ' where every row keeps its Tag.
                Return Nothing
            End Get
            Set(ByVal value As Object)
                If mDgvRow IsNot Nothing Then mDgvRow.Tag = value
            End Set
        End Property

        Public Property Appearance() As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Private Sub AppearanceSet(ByVal a As Appearance)
            If mDgvRow IsNot Nothing AndAlso a IsNot Nothing Then a.ApplyTo(mDgvRow.DefaultCellStyle, mGrid.Font)
        End Sub

        Public Property Height() As Integer
            Get
                If mDgvRow IsNot Nothing Then Return mDgvRow.Height
                Return 0
            End Get
            Set(ByVal value As Integer)
                If mDgvRow IsNot Nothing Then mDgvRow.Height = value
            End Set
        End Property

        ''' <summary>
        ''' Only stored: nothing expands or collapses, as the stub has a single band; in
        ''' Infragistics this shows or hides a row's child rows.
        ''' </summary>
        Public Property Expanded() As Boolean
        Public Property Description() As String

        Public ReadOnly Property ParentRow() As UltraGridRow
            Get
                ' Always Nothing, which matches Infragistics only for rows of the top band.
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property HasChild() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Sub Activate()
            If mDgvRow IsNot Nothing Then
                mGrid.ActiveRow = Me
            Else
                mCombo.SelectedIndex = mListIndex
            End If
        End Sub

        ''' <summary>Commits pending edits of the row to the data source.</summary>
        Public Function Update() As Boolean
            If mGrid IsNot Nothing Then mGrid.CommitPending()
            ' Always True here; in Infragistics Update returns False when the row could not be
            ' written.
            Return True
        End Function

        Public Sub CancelUpdate()
            If mGrid IsNot Nothing Then mGrid.CancelEdit()
        End Sub

        Public Function Delete() As Boolean
            Return Delete(False)
        End Function

        Public Function Delete(ByVal displayPrompt As Boolean) As Boolean
            ' displayPrompt is ignored and no confirmation is shown, unlike Infragistics, which
            ' asks the user before deleting when it is True.
            If mDgvRow Is Nothing OrElse mDgvRow.IsNewRow OrElse mDgvRow.Index < 0 Then Return False
            mGrid.BaseRows.Remove(mDgvRow)
            Return True
        End Function

        Public Sub Refresh()
            If mDgvRow IsNot Nothing AndAlso mDgvRow.Index >= 0 Then mGrid.InvalidateRow(mDgvRow.Index)
        End Sub

        Public Sub Refresh(ByVal action As RefreshRow)
            If action = RefreshRow.FireInitializeRow AndAlso mGrid IsNot Nothing Then mGrid.FireInitializeRow(Me)
            Refresh()
        End Sub
    End Class

    Public Class UltraGridCell
        Private ReadOnly mRow As UltraGridRow
        Private ReadOnly mColumn As UltraGridColumn
        Private ReadOnly mAppearance As AppearanceHolder
        Private mTag As Object

        Friend Sub New(ByVal row As UltraGridRow, ByVal column As UltraGridColumn)
            mRow = row
            mColumn = column
            mAppearance = New AppearanceHolder(AddressOf AppearanceSet)
        End Sub

        ''' <summary>The data grid cell underneath, where there is one.</summary>
        Friend ReadOnly Property DgvCell() As DataGridViewCell
            Get
                If mRow.mDgvRow Is Nothing OrElse mColumn.mDgvColumn Is Nothing Then Return Nothing
                If mColumn.mDgvColumn.Index < 0 OrElse mColumn.mDgvColumn.Index >= mRow.mDgvRow.Cells.Count Then Return Nothing
                Return mRow.mDgvRow.Cells(mColumn.mDgvColumn.Index)
            End Get
        End Property

        Public ReadOnly Property Row() As UltraGridRow
            Get
                Return mRow
            End Get
        End Property

        Public ReadOnly Property Column() As UltraGridColumn
            Get
                Return mColumn
            End Get
        End Property

        Public ReadOnly Property Band() As UltraGridBand
            Get
                Return mRow.Band
            End Get
        End Property

        Public Property Value() As Object
            Get
                Dim c As DataGridViewCell = DgvCell
                If c IsNot Nothing Then Return c.Value
                If mRow.mCombo IsNot Nothing Then Return mRow.mCombo.ValueOf(mRow.Index, mColumn)
                Return Nothing
            End Get
            Set(ByVal value As Object)
                Dim c As DataGridViewCell = DgvCell
                If c IsNot Nothing Then c.Value = value
            End Set
        End Property

        Public ReadOnly Property OriginalValue() As Object
            Get
                ' Gives the current value, including an edit already written to the cell, whereas
                ' Infragistics gives the value the cell had before editing began.
                Return Value
            End Get
        End Property

        ''' <summary>The text shown in the cell, with an edit in progress.</summary>
        Public ReadOnly Property Text() As String
            Get
                Dim c As DataGridViewCell = DgvCell
                Dim v As Object
                If c IsNot Nothing Then
                    Try
                        v = c.EditedFormattedValue
                    Catch ex As Exception
                        v = c.Value
                    End Try
                Else
                    v = Value
                End If
                If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
                Return v.ToString()
            End Get
        End Property

        Public Property Tag() As Object
            Get
                Dim c As DataGridViewCell = DgvCell
                If c IsNot Nothing Then Return c.Tag
                Return mTag
            End Get
            Set(ByVal value As Object)
                Dim c As DataGridViewCell = DgvCell
                If c IsNot Nothing Then c.Tag = value Else mTag = value
            End Set
        End Property

        Public Property Appearance() As Appearance
            Get
                Return mAppearance.Value
            End Get
            Set(ByVal value As Appearance)
                mAppearance.Value = value
            End Set
        End Property

        Private Sub AppearanceSet(ByVal a As Appearance)
            Dim c As DataGridViewCell = DgvCell
            If c IsNot Nothing AndAlso a IsNot Nothing Then a.ApplyTo(c.Style, c.DataGridView.Font)
        End Sub

        Public Property Activation() As Activation
            Get
                Dim c As DataGridViewCell = DgvCell
                If c IsNot Nothing AndAlso c.ReadOnly Then Return If(mColumn.CellActivation = Activation.AllowEdit, Activation.NoEdit, mColumn.CellActivation)
                Return mColumn.CellActivation
            End Get
            Set(ByVal value As Activation)
                Dim c As DataGridViewCell = DgvCell
                If c IsNot Nothing Then c.ReadOnly = (value <> Activation.AllowEdit)
            End Set
        End Property

        Public Property Selected() As Boolean
            Get
                Dim c As DataGridViewCell = DgvCell
                Return c IsNot Nothing AndAlso c.Selected
            End Get
            Set(ByVal value As Boolean)
                Dim c As DataGridViewCell = DgvCell
                If c IsNot Nothing Then c.Selected = value
            End Set
        End Property

        Public ReadOnly Property IsInEditMode() As Boolean
            Get
                Dim c As DataGridViewCell = DgvCell
                Return c IsNot Nothing AndAlso c.IsInEditMode
            End Get
        End Property

        Public ReadOnly Property DataChanged() As Boolean
            Get
                Return IsInEditMode AndAlso mRow.mGrid.IsCurrentCellDirty
            End Get
        End Property

        Public Property ToolTipText() As String
            Get
                Dim c As DataGridViewCell = DgvCell
                Return If(c Is Nothing, "", c.ToolTipText)
            End Get
            Set(ByVal value As String)
                Dim c As DataGridViewCell = DgvCell
                If c IsNot Nothing Then c.ToolTipText = value
            End Set
        End Property

        Public Sub Activate()
            Dim c As DataGridViewCell = DgvCell
            If c IsNot Nothing AndAlso c.Visible Then mRow.mGrid.CurrentCell = c
        End Sub

        Public Sub CancelUpdate()
            If IsInEditMode Then mRow.mGrid.CancelEdit()
        End Sub

        Public Sub Refresh()
            Dim c As DataGridViewCell = DgvCell
            If c IsNot Nothing Then mRow.mGrid.InvalidateCell(c)
        End Sub
    End Class

    Public Class CellsCollection
        Implements IEnumerable
        Private ReadOnly mRow As UltraGridRow

        Friend Sub New(ByVal row As UltraGridRow)
            mRow = row
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return mRow.Band.Columns.Count
            End Get
        End Property

        ''' <summary>A cell by column key, position or column; Nothing where the band has no such column.</summary>
        Default Public ReadOnly Property Item(ByVal key As Object) As UltraGridCell
            Get
                Return mRow.CellFor(mRow.Band.Columns(key))
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return mRow.Band.Columns.Exists(key)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim list As New List(Of UltraGridCell)
            For Each c As UltraGridColumn In mRow.Band.Columns
                list.Add(mRow.CellFor(c))
            Next
            Return list.GetEnumerator()
        End Function
    End Class

    ''' <summary>The rows of a grid (without the new-row template) or of a combo's list.</summary>
    Public Class RowsCollection
        Implements IEnumerable
        Private ReadOnly mGrid As UltraGrid
        Private ReadOnly mCombo As UltraCombo

        Friend Sub New(ByVal grid As UltraGrid)
            mGrid = grid
        End Sub

        Friend Sub New(ByVal combo As UltraCombo)
            mCombo = combo
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                If mGrid IsNot Nothing Then
                    Dim n As Integer = mGrid.BaseRows.Count
                    If n > 0 AndAlso mGrid.AllowUserToAddRows AndAlso mGrid.BaseRows(n - 1).IsNewRow Then n -= 1
                    Return n
                End If
                Return mCombo.ListCount
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridRow
            Get
                If index < 0 OrElse index >= Count Then Throw New ArgumentOutOfRangeException("index")
                If mGrid IsNot Nothing Then Return mGrid.RowFor(mGrid.BaseRows(index))
                Return mCombo.RowAt(index)
            End Get
        End Property

        Public ReadOnly Property Band() As UltraGridBand
            Get
                If mGrid IsNot Nothing Then Return mGrid.DisplayLayout.FirstBand()
                Return mCombo.DisplayLayout.FirstBand()
            End Get
        End Property

        Public ReadOnly Property VisibleRowCount() As Integer
            Get
                Dim n As Integer = 0
                For Each r As UltraGridRow In Me
                    If Not r.Hidden Then n += 1
                Next
                Return n
            End Get
        End Property

        Public Function GetItem(ByVal index As Integer) As UltraGridRow
            Return Item(index)
        End Function

        Public Function GetRowWithListIndex(ByVal listIndex As Integer) As UltraGridRow
            If listIndex < 0 OrElse listIndex >= Count Then Return Nothing
            Return Item(listIndex)
        End Function

        Public Sub Refresh(ByVal action As RefreshRow)
            For Each r As UltraGridRow In Me
                r.Refresh(action)
            Next
        End Sub

        Public Function GetEnumerator() As RowEnumerator
            Return New RowEnumerator(Me)
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        Public Function All() As Object()
            Dim list As New List(Of Object)
            For Each r As UltraGridRow In Me
                list.Add(r)
            Next
            Return list.ToArray()
        End Function
    End Class

    Public Class RowEnumerator
        Implements IEnumerator
        Private ReadOnly mRows As RowsCollection
        Private mIndex As Integer = -1

        Public Sub New(ByVal rows As RowsCollection)
            mRows = rows
        End Sub

        Public ReadOnly Property Current() As UltraGridRow
            Get
                Return mRows(mIndex)
            End Get
        End Property

        Private ReadOnly Property Current1() As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            mIndex += 1
            Return mIndex < mRows.Count
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            mIndex = -1
        End Sub
    End Class

    Public Class SelectedRowsCollection
        Inherits System.Collections.ObjectModel.ReadOnlyCollection(Of UltraGridRow)

        Friend Sub New(ByVal list As IList(Of UltraGridRow))
            MyBase.New(list)
        End Sub
    End Class

    Public Class SelectedCellsCollection
        Inherits System.Collections.ObjectModel.ReadOnlyCollection(Of UltraGridCell)

        Friend Sub New(ByVal list As IList(Of UltraGridCell))
            MyBase.New(list)
        End Sub
    End Class

    ''' <summary>What is selected in a grid: rows, cells and columns.</summary>
    Public Class Selected
        Private ReadOnly mGrid As UltraGrid

        Friend Sub New(ByVal grid As UltraGrid)
            mGrid = grid
        End Sub

        Public ReadOnly Property Rows() As SelectedRowsCollection
            Get
                Dim list As New List(Of UltraGridRow)
                For Each r As DataGridViewRow In mGrid.BaseRows
                    If r.Selected AndAlso Not r.IsNewRow Then list.Add(mGrid.RowFor(r))
                Next
                Return New SelectedRowsCollection(list)
            End Get
        End Property

        Public ReadOnly Property Cells() As SelectedCellsCollection
            Get
                Dim list As New List(Of UltraGridCell)
                For Each c As DataGridViewCell In mGrid.SelectedCells
                    If c.RowIndex >= 0 AndAlso Not mGrid.BaseRows(c.RowIndex).IsNewRow Then
                        Dim cell As UltraGridCell = mGrid.RowFor(mGrid.BaseRows(c.RowIndex)).CellFor(mGrid.Columns(c.ColumnIndex))
                        If cell IsNot Nothing Then list.Add(cell)
                    End If
                Next
                Return New SelectedCellsCollection(list)
            End Get
        End Property
    End Class

End Namespace
