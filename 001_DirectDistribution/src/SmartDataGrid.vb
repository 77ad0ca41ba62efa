' Infragistics grid that keeps its own list of selected row indexes in mSelectedGridItems and
' paints those rows with a red background and white text. Mouse-up hit-tests the clicked row and
' toggles its index in the list, and double-click empties the list. Each row paint reapplies the
' highlight using a key column. Derived grids choose single or multi mode through SelectionMode,
' which the layout and mouse-up handlers read.
Imports System.Drawing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Public Enum SelectionMode
    SingleSelect
    MultiSelect
End Enum

Public Delegate Sub FormatCellEventHandler(ByVal sender As Object, ByVal e As DataGridFormatCellEventArgs)

Public Class SmartDataGrid
    Inherits Infragistics.Win.UltraWinGrid.UltraGrid

    ''' <summary>
    ''' Defaults to multi-select, and is read when the layout is initialized and on every mouse-up.
    ''' </summary>
    Private _selectionMode As SelectionMode = DirectDistribution.SelectionMode.MultiSelect

    Private selectColor As Color = Color.FromArgb(225, 0, 0)

    ''' <summary>
    ''' Holds row indexes and is created in the constructor. Derived grids reset it in their own
    ''' mouse-up handlers.
    ''' </summary>
    Protected mSelectedGridItems As IList

    Private _defaultGridFontSize As Single

#Region "Constructors"
    Public Sub New()
        Me.mSelectedGridItems = New ArrayList()
    End Sub
#End Region

#Region "Public Properties/Methods"
    ''' <summary>
    ''' Sets or gets the selection mode of the grid:  Single select or multi select.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SelectionMode() As SelectionMode
        Get
            Return Me._selectionMode
        End Get
        Set(ByVal value As SelectionMode)
            Me._selectionMode = value
        End Set
    End Property

    Public Function SelectedGridItems() As IList
        Return Me.mSelectedGridItems
    End Function
#End Region

#Region "Overriden methods/events"
    Private Sub SmartDataGrid_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Me.InitializeLayout

        ' Band 0 never shows expansion indicators, whatever the mode.
        e.Layout.Bands(0).Override.ExpansionIndicator = False
        If Me._selectionMode = SelectionMode.MultiSelect Then
            ' Override these, no need to define them at every band in the layout
            e.Layout.Override.SelectTypeRow = SelectType.Extended
            e.Layout.Override.SelectTypeCell = SelectType.Extended
        End If
    End Sub

    Private Sub SmartDataGrid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Figure out which row is being selected
        Dim point As Point = New Point(e.X, e.Y)

        ' The null-conditional covers a point with no UI element, and GetContext gives Nothing
        ' outside a row, so both cases ignore the click.
        Dim row As UltraGridRow = Me.DisplayLayout.UIElement.ElementFromPoint(point)?.GetContext(GetType(UltraGridRow))
        If row IsNot Nothing Then
            ' In single mode, a click on an untracked row empties the list first, so the toggle
            ' below leaves only that row, while clicking the tracked row lets the toggle remove
            ' it. For example, list {2} and a click on row 5 gives {5}, but a click on row 2 gives
            ' {}.
            If Me.SelectionMode = SelectionMode.SingleSelect Then
                If Not Me.mSelectedGridItems.Contains(row.Index) Then
                    Me.mSelectedGridItems.Clear()
                End If
                Me.ClearAllSelections()
            End If

            If Me.mSelectedGridItems.Contains(row.Index) Then
                Me.mSelectedGridItems.Remove(row.Index)
            Else
                Me.mSelectedGridItems.Add(row.Index)
            End If

            ' row.Selected is flipped separately from the list, then MakeSelectionsVisible
            ' reselects every tracked index.
            row.Selected = Not row.Selected

            Me.MakeSelectionsVisible()
        End If

    End Sub


    Private Sub SmartDataGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        Me.ResetSelections()
    End Sub

    Private Sub SmartDataGrid_DisplayInitialized(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DisplayInitialized
        DisplayColumns()
    End Sub

    Private Sub DisplayColumns()
        ' Adjust display columns.
        ' 1. First adjust all the rows so that they appear active.
        Dim o As OperationImpl = New OperationImpl(Me.DisplayLayout)
        o.NeedsRedraw = True
    End Sub

    Private Sub SmartDataGrid_PaintRow(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal p As System.Drawing.Point, ByVal row As Infragistics.Win.UltraWinGrid.UltraGridRow) Handles Me.PaintRow
        Dim rowIndex As Int32 = row.ListIndex

        ' Only bands with a column named DataMember plus RowIndexKey are handled, for example
        ' InventoryRowIndexKey for DataMember Inventory. That cell's value, not the row position,
        ' is matched against the tracked list.
        Dim keyName As String = Me.DataMember + "RowIndexKey"
        If row.Cells.Item(keyName) IsNot Nothing Then
            rowIndex = row.Cells.Item(keyName).Value
            If Me.mSelectedGridItems.Contains(rowIndex) = True Then
                ' At page scales of exactly 0.03 and 0.04 the selected font is set to 9 points,
                ' and other scales keep the current size.
                Select Case e.Graphics.PageScale
                    Case 0.03
                        row.Band.Override.SelectedAppearance.FontData.SizeInPoints = 9.0
                    Case 0.04
                        row.Band.Override.SelectedAppearance.FontData.SizeInPoints = 9.0
                End Select
                row.Band.Override.SelectedAppearance.BackColor = Me.selectColor
                row.Band.Override.SelectedAppearance.ForeColor = Color.White
                row.Selected = True
            Else
                row.Selected = False
            End If
        End If

        ' Runs after every row paint as well as on DisplayInitialized.
        Me.DisplayColumns()
    End Sub

#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Double-click leaves no tracked rows and no grid selection.
    ''' </summary>
    Private Sub ResetSelections()
        Me.mSelectedGridItems.Clear()
        Me.ClearAllSelections()
    End Sub

    Protected Sub MakeSelectionsVisible()
        ' check all rows in the grid and make sure that the records in the selected
        ' gridItems ArrayList are selected.
        Dim row As UltraGridRow = Me.ActiveRow
        If Me.mSelectedGridItems IsNot Nothing Then
            Dim idx As Int32
            For Each idx In Me.mSelectedGridItems
                ' Indexes at or past Rows.Count are skipped, so entries left over after the rows
                ' shrink are ignored. The colors are set on the band override, so they apply to
                ' every selected row of that band.
                If idx < Me.Rows.Count Then
                    row = Me.Rows.Item(idx)
                    row.Band.Override.SelectedAppearance.BackColor = Me.selectColor
                    row.Band.Override.SelectedAppearance.ForeColor = Color.White
                    row.Selected = True
                End If
            Next
        End If

    End Sub
#End Region

End Class
