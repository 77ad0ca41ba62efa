' Lays out Windows Forms DataGridViews. SetupGrid builds columns from the string values of a
' type's public fields, AutoAlign and FixHeaderAlignment set cell and header alignment, and the
' sizing routines fit column widths to content or to the grid's width. The sizing routines read
' each visible column's current Width, so they need columns to exist first, and content-based
' sizing needs the rows loaded. Most width routines work out leftover width as the grid's Width
' minus the visible column widths, minus a vertical scroll bar or a fixed buffer, and give that
' slack to one chosen column.
Imports System.Reflection
Imports System.Runtime.CompilerServices

Namespace DataGridViewHelper
    Public Module modDataGridViewHelper

#Region "  Formatting  "
        ''' <summary>
        ''' Single-argument overload that centers equal-length read-only columns by default.
        ''' </summary>
        Public Sub AutoAlign(ByVal dgv As DataGridView)
            AutoAlign(dgv, True)
        End Sub
        ''' <summary>
        ''' Chooses one alignment per column and applies it to both cells and header. Checkbox
        ''' columns are centered. Read-only columns whose formatted values all share a length are
        ''' centered when CenterEqualLength is set. Integer, Decimal and Double columns are
        ''' right-aligned, and everything else is left-aligned. Other numeric types such as Int64 or
        ''' Single are compared by type Name, so they fall to the left-aligned branch.
        ''' </summary>
        Public Sub AutoAlign(ByVal dgv As DataGridView, ByVal CenterEqualLength As Boolean)
            For Each Col As DataGridViewColumn In dgv.Columns
                Try
                    '   Center-align checkboxes
                    '   -----------------------------------------------------------------
                    If Col.GetType.Name = GetType(DataGridViewCheckBoxColumn).Name Then
                        ' The match is by type Name, so a subclass of the checkbox column with a
                        ' different name is not caught here.
                        Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Continue For
                    End If

                    ' Centering requires the grid or the column to be read-only, so editable
                    ' columns keep type-based alignment even when their values line up. On a grid
                    ' with no rows EqualLength returns True, so every qualifying column is
                    ' centered.
                    If CenterEqualLength AndAlso (dgv.ReadOnly Or Col.ReadOnly) AndAlso EqualLength(dgv, Col) Then
                        '   Center-align fields that are equal in length
                        '   -----------------------------------------------------------------
                        Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Else
                        '   Right-align to compute data, Left-align everything else
                        '   -----------------------------------------------------------------
                        Dim FieldType As String = GetType(String).Name
                        ' A column with no ValueType is treated as String and left-aligned.
                        If Not Col.ValueType Is Nothing Then FieldType = Col.ValueType.Name

                        Select Case FieldType
                            Case GetType(Integer).Name, GetType(Decimal).Name, GetType(Double).Name
                                Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                                Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            Case GetType(String).Name
                                Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                                Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                            Case Else
                                Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                                Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        End Select
                    End If
                Catch ex As Exception
                    ' Any exception for this column, including one raised while EqualLength reads
                    ' formatted values, leaves the column left-aligned, and later columns are
                    ' still processed.
                    Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Try
            Next
        End Sub

        ''' <summary>
        ''' Compares each row's formatted cell length in column C with the first row's, using -1 to
        ''' mark that no length is set yet. Example: "07", "12" gives True, while "7", "12" returns
        ''' False at the second row. With no rows it returns True.
        ''' </summary>
        Private Function EqualLength(ByVal dgv As DataGridView, ByVal C As DataGridViewColumn) As Boolean
            Dim R As DataGridViewRow
            Dim L As Integer = -1
            For Each R In dgv.Rows
                If L = -1 Then L = R.Cells(C.Index).FormattedValue.ToString.Length
                If L <> R.Cells(C.Index).FormattedValue.ToString.Length Then Return False
            Next R

            Return True
        End Function

#End Region

#Region "  Grid Setup  "
        ''' <summary>
        ''' Rebuilds all columns from dgvCols. Each public field's value, read by reflection with
        ''' the Type passed as target (which works for Shared or Const fields, where the target is
        ''' ignored), becomes a column name. A value prefixed &lt;CHECKBOX&gt;_ or &lt;BUTTON&gt;_
        ''' gives that kind of column, with the prefix stripped for header and cell text. Any other
        ''' value gives a 55-pixel text column. Example: "&lt;BUTTON&gt;_Edit" yields a button
        ''' column named "&lt;BUTTON&gt;_Edit" that shows "Edit".
        ''' </summary>
        Public Sub SetupGrid(ByVal dgv As DataGridView, ByVal dgvCols As Type)
            Dim Fields As FieldInfo() = dgvCols.GetFields
            Dim F As Integer
            Dim FieldName As String

            ' Clearing first keeps each column's index equal to its field index, which the hiding
            ' step below relies on when it uses dgv.Columns(F).
            dgv.Columns.Clear()

            For F = 0 To Fields.Length - 1
                FieldName = Fields(F).GetValue(dgvCols)

                If FieldName.StartsWith("<CHECKBOX>_") Then
                    '   Checkbox Column
                    Dim Col As New DataGridViewCheckBoxColumn
                    Dim Cell As New DataGridViewCheckBoxCell
                    Col.Name = FieldName
                    FieldName = FieldName.Replace("<CHECKBOX>_", "")
                    Col.HeaderText = FieldName
                    Cell.Value = FieldName
                    Col.CellTemplate = Cell
                    dgv.Columns.Add(Col)
                ElseIf FieldName.StartsWith("<BUTTON>_") Then
                    '   Button Column
                    Dim ButtonColumn As New DataGridViewButtonColumn()
                    ButtonColumn.FlatStyle = FlatStyle.Popup
                    ButtonColumn.Name = FieldName
                    FieldName = FieldName.Replace("<BUTTON>_", "")
                    ButtonColumn.HeaderText = FieldName
                    Dim ButtonCell As New DataGridViewButtonCell()
                    ButtonCell.Value = FieldName
                    ButtonColumn.CellTemplate = ButtonCell
                    ButtonColumn.Text = FieldName
                    ' Every button in the column shows the column's Text rather than a per-cell
                    ' value.
                    ButtonColumn.UseColumnTextForButtonValue = True
                    dgv.Columns.Add(ButtonColumn)
                Else
                    '   Standard Column
                    Dim Col As DataGridViewColumn = New DataGridViewColumn
                    Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Col.Name = FieldName
                    Col.Width = 55
                    Col.CellTemplate = New DataGridViewTextBoxCell
                    dgv.Columns.Add(Col)

                    '   Designating col by leading underscore to hide it,
                    '   but designating as name so sorting can rely on it
                    If Col.Name.StartsWith("_") Then dgv.Columns(F).Visible = False
                End If
            Next F

            '   Settings
            dgv.RowHeadersVisible = False
            dgv.AllowUserToResizeRows = False
            dgv.AllowUserToAddRows = False
        End Sub

#End Region

#Region "Column Sizing"
        ''' <summary>
        ''' Sizes each visible column to fit all its cells including the header, then shrinks it by
        ''' MinusPercent. Example: a fitted width of 200 with MinusPercent 10 becomes 200 * 90 / 100
        ''' = 180. Hidden columns keep their width.
        ''' </summary>
        Public Sub AutoSizeCols(ByVal dgv As DataGridView, Optional ByVal MinusPercent As Decimal = 0)
            Dim Col As DataGridViewColumn

            For Each Col In dgv.Columns
                If Not Col.Visible Then Continue For
                ' The grid sizes the column to its preferred width first (Mono's GetPreferredWidth gives the minimum width, 5).
                dgv.AutoResizeColumn(Col.Index, DataGridViewAutoSizeColumnMode.AllCells)
                ' The Decimal result is rounded to Integer when assigned, to the even neighbour on
                ' a tie, so 45 * 90 / 100 = 40.5 becomes 40.
                Col.Width = (((Col.Width * (100 - MinusPercent)) / 100))
            Next
        End Sub

        ''' <summary>
        ''' Fits each visible column to its displayed cells (header excluded), scaled by
        ''' MinusPercent, then gives the remaining grid width to the last visible column in
        ''' collection order. Example: grid 500 wide, columns fitted to 120 and 200, scroll bar 17:
        ''' slack is 500 - 320 - 17 - 2 = 161, so the last column grows to 361.
        ''' </summary>
        Public Sub AutoSizeColsExpandLast(ByVal dgv As DataGridView, Optional ByVal MinusPercent As Decimal = 0)
            Dim ExcessWidth As Integer
            Dim ColCount As Integer
            Dim LastCol As DataGridViewColumn
            Dim Col As DataGridViewColumn

            ' Turning off grid-level auto sizing stops the grid from recomputing the widths set
            ' explicitly below.
            dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            ExcessWidth = dgv.Width
            LastCol = Nothing
            ColCount = 0

            For Each Col In dgv.Columns
                If Not Col.Visible Then Continue For
                Col.Width = (((Col.GetPreferredWidth(DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader, True) * (100 - MinusPercent)) / 100))

                '   If column content is inferior to header minimum width, fix the value
                If Col.Width < 6 Then
                    ' A column whose content yields under 6 pixels is widened to its scaled header
                    ' width when that is larger.
                    Dim iMinWidth As Integer = (((Col.GetPreferredWidth(DataGridViewAutoSizeColumnMode.ColumnHeader, True) * (100 - MinusPercent)) / 100))
                    If Col.Width < iMinWidth Then Col.Width = iMinWidth
                End If

                ExcessWidth -= Col.Width
                LastCol = Col
                ColCount += 1
            Next

            With dgv
                For Each ctl As Control In dgv.Controls
                    If ctl.Enabled OrElse ctl.Visible Then
                        ' The scroll bar is found by type name among the grid's child controls.
                        ' Its width counts against the slack when it is either enabled or visible.
                        If ctl.GetType.Name = GetType(VScrollBar).Name Then
                            ExcessWidth -= ctl.Width
                        End If
                    End If
                Next ctl
            End With

            ExcessWidth -= ColCount   ' put in spacing to avoid horizontal scroll bar

            ' Slack is added only when positive, so a grid that is already too narrow keeps the
            ' computed widths.
            If LastCol IsNot Nothing And ExcessWidth > 0 Then
                LastCol.Width += ExcessWidth
            End If
        End Sub

        ''' <summary>
        ''' Keeps the current widths and gives the leftover grid width to the visible column with
        ''' the highest DisplayIndex, which is the rightmost on screen even after the user reorders
        ''' columns.
        ''' </summary>
        Public Sub ExpandLast(ByVal dgv As DataGridView, Optional ByVal MinusPercent As Decimal = 0)
            Dim ExcessWidth As Integer
            Dim LastCol As DataGridViewColumn
            Dim LastIndx As Integer
            Dim ColCount As Integer
            Dim Col As DataGridViewColumn

            dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            ExcessWidth = dgv.Width
            LastCol = Nothing
            LastIndx = -1
            ColCount = 0

            For Each Col In dgv.Columns
                If Not Col.Visible Then Continue For
                ExcessWidth -= Col.Width
                If Col.DisplayIndex > LastIndx Then LastCol = Col : LastIndx = Col.DisplayIndex
                ColCount += 1
            Next

            With dgv
                For Each ctl As Control In dgv.Controls
                    If ctl.Enabled OrElse ctl.Visible Then
                        If ctl.GetType.Name = GetType(VScrollBar).Name Then
                            ExcessWidth -= ctl.Width
                        End If
                    End If
                Next ctl
            End With

            ExcessWidth -= ColCount   ' put in spacing to avoid horizontal scroll bar

            If LastCol IsNot Nothing And ExcessWidth > 0 Then
                LastCol.Width += ExcessWidth
            End If
        End Sub

        ''' <summary>
        ''' Like ExpandLast, but the slack goes to the widest visible column. The &gt;= test gives a
        ''' tie to the later column in collection order, so widths 150, 90, 150 pick the third.
        ''' </summary>
        Public Sub ExpandLargest(ByVal dgv As DataGridView, Optional ByVal MinusPercent As Decimal = 0)
            Dim ExcessWidth As Integer
            Dim LargestCol As DataGridViewColumn = Nothing
            Dim LargestWidth As Integer = -1
            Dim ColCount As Integer

            dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            ExcessWidth = dgv.Width
            ColCount = 0

            For Each Col As DataGridViewColumn In dgv.Columns
                If Not Col.Visible Then Continue For
                ExcessWidth -= Col.Width
                If Col.Width >= LargestWidth Then LargestCol = Col : LargestWidth = Col.Width
                ColCount += 1
            Next

            With dgv
                For Each ctl As Control In dgv.Controls
                    If ctl.Enabled OrElse ctl.Visible Then
                        If ctl.GetType.Name = GetType(VScrollBar).Name Then
                            ExcessWidth -= ctl.Width
                        End If
                    End If
                Next ctl
            End With

            ExcessWidth -= ColCount   ' put in spacing to avoid horizontal scroll bar

            If LargestCol IsNot Nothing And ExcessWidth > 0 Then
                LargestCol.Width += ExcessWidth
            End If
        End Sub

        ''' <summary>
        ''' Scrolls so iRow sits near mid-screen by making the first displayed row half a screenful
        ''' earlier, clamped at 0. Example: iRow 50 with 20 rows displayed makes row 40 the first,
        ''' while iRow 5 gives 0.
        ''' </summary>
        Public Sub DisplayRowInCenter(ByVal dgv As DataGridView, ByVal iRow As Integer)
            If dgv.Rows.Count = 0 Then Exit Sub
            iRow = iRow - (dgv.DisplayedRowCount(False) / 2)
            If iRow < 0 Then iRow = 0
            dgv.FirstDisplayedScrollingRowIndex = iRow
        End Sub

        ''' <summary>
        ''' Scales visible non-button columns up in proportion to fill the grid width less
        ''' CellBuffer, then corrects the widest non-button column so the total fits exactly. Button
        ''' columns keep their width but still take up space. Example: grid 416, buffer 16, text
        ''' columns 100 and 100, button 50: Ratio = (400 - 200) / 200 = 1, so the text columns
        ''' become 200 and the total is 450. The first text column then gets 200 + 400 - 450 = 150,
        ''' and the total is 400.
        ''' </summary>
        Public Sub AutoSpaceColumnsInGrid(ByVal dgv As DataGridView, Optional ByVal blnHasScrollbar As Boolean = True)
            Dim CellBuffer As Integer = 16   ' accounts for the right hand side verticle scroll bar
            If Not blnHasScrollbar Then CellBuffer = 3
            Dim ExistingColWidth As Integer = 0
            Dim TotalColWidth As Integer = 0
            Dim LargestCol As DataGridViewColumn = Nothing

            ' Any exception in the Try is swallowed by the empty Catch. For example, with no
            ' visible non-button column TotalColWidth is 0, the Ratio division throws, and no
            ' width changes.
            Try
                For Each Col As DataGridViewColumn In dgv.Columns
                    If Not Col.Visible Then Continue For

                    ExistingColWidth = ExistingColWidth + Col.Width
                    ' Cell types are compared by full type name, so only columns whose cells are
                    ' exactly DataGridViewButtonCell are left out of the scaling.
                    If Col.CellType.ToString <> GetType(DataGridViewButtonCell).ToString Then
                        TotalColWidth = TotalColWidth + Col.Width
                        If LargestCol Is Nothing OrElse Col.Width > LargestCol.Width Then LargestCol = Col
                    End If

                Next Col

                ' Columns are only widened, never shrunk, so a grid that is already full keeps its
                ' widths.
                If ExistingColWidth < dgv.Width - CellBuffer Then
                    '   In order to have all the visible columns lined up exactly adjacent to each other
                    '   without overlapping, you will need to adjust every column but one single column
                    '   this column will end up being adjusted last so it will take the slack
                    '   -----------------------------------------------------------------------------------
                    ExistingColWidth = 0

                    '   go through all the visible columns and find out the right proportion for each column
                    '   NOTE:  button columns are not included using (TotalColWidth)
                    Dim Ratio As Decimal = (dgv.Width - CellBuffer - TotalColWidth) / TotalColWidth
                    For Each Col As DataGridViewColumn In dgv.Columns
                        If Not Col.Visible Then Continue For
                        If Col.CellType.ToString <> GetType(DataGridViewButtonCell).ToString Then
                            ' Math.Floor keeps each column at or below its proportional share
                            ' before the final correction.
                            Col.Width = Col.Width + Math.Floor(Ratio * Col.Width)
                        End If
                        ExistingColWidth = ExistingColWidth + Col.Width
                    Next Col

                    '   The last column may take the slack
                    LargestCol.Width = LargestCol.Width + dgv.Width - CellBuffer - ExistingColWidth
                End If

                dgv.Refresh()
            Catch
            End Try
        End Sub

        '   giving all but the largest column its preferred width, puts remaining slack in the largest column
        Public Sub AutospaceColumnsExpandLargest(ByVal dgv As DataGridView, Optional ByVal blnHasScrollbar As Boolean = True)
            Dim CellBuffer As Integer = 16   ' accounts for the right hand side verticle scroll bar
            If Not blnHasScrollbar Then CellBuffer = 3
            Dim ExistingColWidth As Integer = 0
            Dim TotalColWidth As Integer = 0
            Dim LargestCol As DataGridViewColumn = Nothing

            Try
                For Each Col As DataGridViewColumn In dgv.Columns
                    If Not Col.Visible Then Continue For

                    ExistingColWidth = ExistingColWidth + Col.Width
                    If Col.CellType.ToString <> GetType(DataGridViewButtonCell).ToString Then
                        TotalColWidth = TotalColWidth + Col.Width
                        If LargestCol Is Nothing OrElse Col.Width > LargestCol.Width Then LargestCol = Col
                    End If

                Next Col

                ' The widest non-button column takes all the slack, while button columns still
                ' count toward the used width. If no non-button column is visible, the Nothing
                ' reference throws and the empty Catch ends the routine.
                If ExistingColWidth < dgv.Width - CellBuffer Then
                    '   give the largest column all of the slack
                    LargestCol.Width = LargestCol.Width + dgv.Width - CellBuffer - ExistingColWidth
                End If

                dgv.Refresh()
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' Copies each column's cell alignment onto its header, for use after alignment has been
        ''' set only on cells.
        ''' </summary>
        Public Sub FixHeaderAlignment(ByVal dgv As DataGridView)
            Dim Col As DataGridViewColumn
            For Each Col In dgv.Columns
                Col.HeaderCell.Style.Alignment = Col.DefaultCellStyle.Alignment
            Next
        End Sub

#End Region

    End Module
End Namespace
