' Shared helpers for Windows Forms data display. They build DataTables from string arrays,
' configure DataGridView columns, and add column styles to legacy DataGrid table styles. They also
' toggle sort order, enable, disable or lock leaf controls recursively, and custom-paint
' DataGridView column headers with a sort triangle. No state is kept between calls: the sort
' helpers read and write the caller's ByRef sort column and direction variables, so the caller
' must hold those variables across clicks. SortDataGridView sets each header's SortGlyphDirection,
' and PaintSortGlyphOnDGVHeader reads it from a CellPainting handler, using GetTextFormatFlags to
' match the header's alignment.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Windows.Forms.DataGrid
Imports Wic.Common

Public Class GuiUtils

    ''' <summary>
    ''' Creates a table named tablename inside ds and adds one column per entry of cols, in array
    ''' order; an empty cols array gives a table with no columns.
    ''' </summary>
    Public Shared Function AddDataTable(ByVal ds As DataSet, _
                                        ByVal tablename As String, _
                                        ByVal cols() As String) As DataTable

        Dim i As Integer
        Dim dt As DataTable

        ' The table is created through the DataSet's collection, so a name already present in ds
        ' makes Tables.Add throw instead of returning a second table.
        dt = ds.Tables.Add(tablename)
        For i = 0 To cols.GetLength(0) - 1
            ' A DataColumn built from a name alone has String as its data type, so every column
            ' made here holds strings.
            dt.Columns.Add(New DataColumn(cols(i)))
        Next

        Return dt
    End Function

    ''' <summary>
    ''' Builds a row from values by position and appends it to dt, so the row returned is already
    ''' part of the table.
    ''' </summary>
    Public Shared Function AddDataRow(ByVal dt As DataTable, _
                           ByVal values() As String) As DataRow

        Dim i As Integer
        Dim dr As DataRow

        dr = dt.NewRow
        For i = 0 To values.GetLength(0) - 1
            ' Value i goes to column i. More values than columns makes the indexer throw. Fewer
            ' values leave the remaining columns at their default, which is DBNull for columns
            ' made by AddDataTable.
            dr(i) = values(i)
        Next
        ' Adding the row here commits it to dt.Rows, so the caller does not need a separate
        ' Rows.Add.
        dt.Rows.Add(dr)

        Return dr
    End Function

    ''' <summary>
    ''' Sets the DataGridViewTextBoxColumn property to be used for hiding/setting visible and resizing columns in the DataGridView
    ''' </summary>
    ''' <param name="Width">If Width is less than 2 it is set to 2 because that is the minimum width that the resizing will allow</param>
    ''' <param name="InputLen">If InputLen is less than 1 then that will cause the column during a data import to not be locked to any specific length</param>
    Public Shared Function SetDGViewTextColumn(PropertyName As String, Width As Short, Visible As Boolean, Optional InputLen As Short = 0, Optional Header As String = "", Optional ContentAlignment As DataGridViewContentAlignment = Nothing, Optional HeaderAlignment As DataGridViewContentAlignment = Nothing) As DataGridViewTextBoxColumn
        ' Builds a bound, fill-mode text column whose width can never shrink below the width it
        ' starts with. PropertyName serves as the binding, the column Name and, when Header is
        ' blank, the header text.
        Dim TextCol As New DataGridViewTextBoxColumn

        Try
            If Header.Trim = "" Then Header = PropertyName
            With TextCol
                .DataPropertyName = PropertyName
                .HeaderText = Header
                .Name = PropertyName
                ' Example: a Width of 0 or 1 becomes 2; a Width of 80 stays 80.
                If Width < 2 Then Width = 2
                ' Setting MinimumWidth to the same value as Width means the user can widen the
                ' column but never drag it narrower than its starting size.
                .MinimumWidth = Width
                .Width = Width
                .Visible = Visible
                If InputLen > 0 Then .MaxInputLength = InputLen
                ' In Fill mode the grid shares spare width among fill columns, and MinimumWidth is
                ' the floor it respects.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                ' Null or DBNull cell values display as an empty string.
                .DefaultCellStyle.NullValue = ""
                'if this value is not set to a value other than Nothing then the DataGridView will default to  
                ''.. DataGridViewContentAlignment.TopLeft
                If HeaderAlignment <> DataGridViewContentAlignment.NotSet Then .HeaderCell.Style.Alignment = HeaderAlignment
                'if this value is not set to a value other than Nothing then the DataGridView will default to 
                ''.. DataGridViewContentAlignment.MiddleLeft
                If ContentAlignment <> DataGridViewContentAlignment.NotSet Then .DefaultCellStyle.Alignment = ContentAlignment
            End With
        Catch ex As Exception
            Throw ex
        End Try

        Return TextCol
    End Function

    ''' <summary>
    ''' Sets the DataGridViewTextBoxColumn property to be used for hiding/setting visible and resizing columns in the DataGridView
    ''' </summary>
    ''' <param name="MinWidth">If MinWidth is less than 2 it is set to 2 because that is the minimum width that the resizing will allow</param>
    ''' <param name="InputLen">If InputLen is less than 1 then that will cause the column during a data import to not be locked to any specific length</param>
    Public Shared Function SetDGViewTextColumnResizable(PropertyName As String, Visible As Boolean, Optional Header As String = "", Optional MinWidth As Short = 10, Optional StartingWidth As Short = 0, Optional InputLen As Short = 0, Optional ContentAlignment As DataGridViewContentAlignment = Nothing, Optional HeaderAlignment As DataGridViewContentAlignment = Nothing) As DataGridViewTextBoxColumn
        ' Like SetDGViewTextColumn but sets no AutoSizeMode, so the column follows the grid's own
        ' sizing and the user can resize it down to MinWidth. Hidden columns get a fixed minimal
        ' setup instead.
        Dim TextCol As New DataGridViewTextBoxColumn

        Try
            If Header.Trim = "" Then Header = PropertyName
            With TextCol
                .DataPropertyName = PropertyName
                .Name = PropertyName
                .HeaderText = Header
                .Visible = Visible
                ' Width, input length and alignment options apply only to a visible column; any
                ' values passed for a hidden column are ignored.
                If Visible = True Then
                    If MinWidth < 2 Then MinWidth = 2
                    .MinimumWidth = MinWidth
                    ' A StartingWidth of 0 or less keeps the column's default width. Example:
                    ' MinWidth 10 with StartingWidth 0 gives a 10-pixel floor at the default
                    ' width.
                    If StartingWidth > 0 Then .Width = StartingWidth
                    If InputLen > 0 Then .MaxInputLength = InputLen
                    'If the headeralignment parameter is set and not equal to "Nothing" then set the TextCol's Header Alignment to that passed in value
                    If HeaderAlignment <> DataGridViewContentAlignment.NotSet Then .HeaderCell.Style.Alignment = HeaderAlignment
                    'If the contentalignment parameter is set and not equal to "Nothing" then set the TextCol's Default Cell Style Alignment to that passed in value
                    If ContentAlignment <> DataGridViewContentAlignment.NotSet Then .DefaultCellStyle.Alignment = ContentAlignment
                Else
                    ' A hidden column is forced to the 2-pixel minimum with fixed bottom-centre
                    ' alignment, whatever the optional arguments said.
                    .MinimumWidth = 2
                    .Width = 2
                    .MaxInputLength = 0
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomCenter
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                End If
                .DefaultCellStyle.NullValue = ""
            End With
        Catch ex As Exception
            Throw ex
        End Try

        Return TextCol
    End Function
    ''' <summary>
    ''' Sets the DataGridViewCheckBoxColumn property to be used for hiding/setting visible and resizing columns in the DataGridView
    ''' </summary>
    Public Shared Function SetDGViewCheckBoxColumn(PropertyName As String, Width As Short, Visible As Boolean, Optional InputLen As Short = 0, Optional Header As String = "") As DataGridViewCheckBoxColumn
        ' Builds a two-state check box column bound to PropertyName whose cells store the strings
        ' "Y" and "N" rather than Booleans.
        Dim ChckCol As New DataGridViewCheckBoxColumn

        Try
            If Header.Trim = "" Then Header = PropertyName
            With ChckCol
                .DataPropertyName = PropertyName
                .HeaderText = Header
                .Name = PropertyName
                .Width = Width
                .Visible = Visible
                .ThreeState = False
                ' Checking a cell writes "Y" to the bound field and clearing it writes "N". A
                ' bound value must be one of these for the box to show the matching state.
                .TrueValue = "Y"
                .FalseValue = "N"
                .IndeterminateValue = System.DBNull.Value
                ' Null cells get "N", the same value used for unchecked, so a missing value
                ' presents as unchecked.
                .DefaultCellStyle.NullValue = "N"
                ' AllCells sizing lets the column's width follow its content, so the Width passed
                ' in is only a starting value.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End With
        Catch ex As Exception
            Throw ex
        End Try

        Return ChckCol
    End Function
    ''' <summary>
    ''' Sets the DataGridViewButtonColumn property to be used for hiding/setting visible and resizing columns in the DataGridView
    ''' </summary>
    Public Shared Function SetDGViewButtonColumn(PropertyName As String, Width As Short, Visible As Boolean, Optional InputLen As Short = 0, Optional Header As String = "") As DataGridViewButtonColumn
        ' Builds a button column whose every cell shows the caption "Delete"; the header text is
        ' always left empty, whatever Header is passed.
        Dim ButtonCol As New DataGridViewDisableButtonColumn

        Try
            If Header.Trim = "" Then Header = PropertyName
            With ButtonCol
                .DataPropertyName = PropertyName
                .HeaderText = ""
                .Name = PropertyName
                ' Because UseColumnTextForButtonValue is True, this column text is shown on every
                ' button instead of the bound cell value.
                .Text = "Delete"
                .Width = Width
                ' The 49-pixel floor applies even when a smaller Width is passed.
                .MinimumWidth = 49
                .Visible = Visible
                .DefaultCellStyle.BackColor = Color.Silver
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                .UseColumnTextForButtonValue = True
            End With
        Catch ex As Exception
            Throw ex
        End Try

        Return ButtonCol
    End Function

    ''' <summary>
    ''' Adds a read-only column style for MappingName to a legacy DataGrid table style. setbackColor
    ''' chooses between two column classes that are configured identically, the second built with
    ''' Color.LightGray.
    ''' </summary>
    Public Shared Sub AddColumnToTableStyle _
    (ByVal dgtableStyle As System.Windows.Forms.DataGridTableStyle, _
     ByVal MappingName As String, _
     ByVal HeaderText As String, _
     ByVal nWidth As Integer, _
     Optional ByVal format As String = "", _
     Optional ByVal alignment As System.Windows.Forms.HorizontalAlignment = System.Windows.Forms.HorizontalAlignment.Left, _
     Optional ByVal setbackColor As Boolean = False)

        If Not setbackColor Then
            Dim col As New DataGridTextColumn
            col.MappingName = MappingName
            col.HeaderText = HeaderText
            col.Width = nWidth
            col.Alignment = alignment
            col.ReadOnly = True
            ' An empty format leaves the column's own default formatting in place.
            If format.Length > 0 Then
                col.Format = format
            End If
            dgtableStyle.GridColumnStyles.Add(col)
        Else
            ' Same settings as the branch above; only the column class and its LightGray
            ' constructor argument differ.
            Dim col As New DataGridColoredTextBoxColumn(Color.LightGray)
            col.MappingName = MappingName
            col.HeaderText = HeaderText
            col.Width = nWidth
            col.Alignment = alignment
            col.ReadOnly = True
            If format.Length > 0 Then
                col.Format = format
            End If
            dgtableStyle.GridColumnStyles.Add(col)
        End If
    End Sub


    ''' <summary>
    ''' Adds a Boolean column style that maps True/False with no null state. ReadOnly picks a
    ''' LightGray-constructed read-only class; otherwise it uses the standard editable
    ''' DataGridBoolColumn.
    ''' </summary>
    Public Shared Sub AddCheckboxColumnToTableStyle _
    (ByVal ts As System.Windows.Forms.DataGridTableStyle, _
     ByVal MappingName As String, _
     ByVal HeaderText As String, _
     ByVal Width As Integer, _
     ByVal [ReadOnly] As Boolean)

        If [ReadOnly] = True Then
            Dim col As New DataGridBooleanColumn(Color.LightGray)
            col.MappingName = MappingName
            col.HeaderText = HeaderText
            col.TrueValue = True
            col.FalseValue = False
            ' With AllowNull False the box toggles only between True and False and never shows an
            ' indeterminate state.
            col.AllowNull = False
            col.Width = Width
            col.ReadOnly = True
            ts.GridColumnStyles.Add(col)
        Else
            Dim col As New DataGridBoolColumn
            col.MappingName = MappingName
            col.HeaderText = HeaderText
            col.TrueValue = True
            col.FalseValue = False
            col.AllowNull = False
            col.Width = Width
            ts.GridColumnStyles.Add(col)
        End If
    End Sub

    ''' <summary>
    ''' Adds an editable text column style with blank display for nulls and an optional input length
    ''' limit.
    ''' </summary>
    Public Shared Sub AddTextboxColumnToTableStyle _
    (ByVal ts As System.Windows.Forms.DataGridTableStyle, _
     ByVal MappingName As String, _
     ByVal HeaderText As String, _
     ByVal Width As Integer, _
     Optional ByVal maxLength As Integer = 0, _
     Optional ByVal alignment As System.Windows.Forms.HorizontalAlignment = System.Windows.Forms.HorizontalAlignment.Left)

        Dim col As New DataGridTextBoxColumn

        col.MappingName = MappingName
        col.HeaderText = HeaderText
        col.Width = Width
        ' DataGridColumnStyle shows "(null)" for DBNull by default; an empty NullText shows such
        ' cells as blank.
        col.NullText = String.Empty
        col.Alignment = alignment
        If maxLength > 0 Then
            ' The limit is applied to the hosted TextBox used for editing; a maxLength of 0 or
            ' less leaves that TextBox's default limit.
            col.TextBox.MaxLength = maxLength
        End If
        ts.GridColumnStyles.Add(col)
    End Sub

    ''' <summary>
    ''' Adds a text column style of the EditableDataGridTextBoxColumn class; unlike
    ''' AddTextboxColumnToTableStyle it sets no NullText or alignment.
    ''' </summary>
    Public Shared Sub AddEditableTextboxColumnToTableStyle _
    (ByVal ts As System.Windows.Forms.DataGridTableStyle, _
     ByVal MappingName As String, _
     ByVal HeaderText As String, _
     ByVal Width As Integer, _
     Optional ByVal maxLength As Integer = 0, _
     Optional ByVal [ReadOnly] As Boolean = False)

        Dim col As New EditableDataGridTextBoxColumn

        col.MappingName = MappingName
        col.HeaderText = HeaderText
        col.Width = Width
        If maxLength > 0 Then
            col.TextBox.MaxLength = maxLength
        End If
        ' Editing is allowed unless the caller passes ReadOnly True.
        col.ReadOnly = [ReadOnly]
        ts.GridColumnStyles.Add(col)
    End Sub

    ''' <summary>
    ''' Shows dt on the label as month/day/year, or "N/A" for dates that do not pass the year check
    ''' below.
    ''' </summary>
    Public Shared Sub SetLabelTextAsFormattedDate(ByRef lbl As Label, _
                                                  ByVal dt As DateTime)

        ' Only years after 1900 count as real dates. Example: 1900-01-01 or DateTime.MinValue
        ' shows "N/A", while 1901-03-05 shows "03/05/1901".
        If dt.Year > 1900 Then
            lbl.Text = Format(dt, "MM/dd/yyyy")
        Else
            lbl.Text = "N/A"
        End If
    End Sub

    ''' <summary>
    ''' Toggles sort direction for a legacy DataGrid and sorts its data source, updating the
    ''' caller's stored column and direction.
    ''' </summary>
    Public Shared Sub SortDataGrid(ByVal dg As System.Windows.Forms.DataGrid, _
                                   ByVal col As String, _
                                   ByRef CurrentSortColumn As String, _
                                   ByRef CurrentSortDirection As DRALENIA.BPDS.DataAccess.SortDirection)

        ' Example: clicking "Name" twice gives ascending then descending. Clicking "Date"
        ' afterwards always restarts at ascending.
        If col = CurrentSortColumn Then

            If CurrentSortDirection = DRALENIA.BPDS.DataAccess.SortDirection.ascending Then
                CurrentSortDirection = DRALENIA.BPDS.DataAccess.SortDirection.descending
            Else
                CurrentSortDirection = DRALENIA.BPDS.DataAccess.SortDirection.ascending
            End If
        Else
            CurrentSortDirection = DRALENIA.BPDS.DataAccess.SortDirection.ascending
        End If

        ' DataSource is typed Object, so this call is late bound. The bound object must expose a
        ' Sort method accepting a column name and this direction value, or the call fails at run
        ' time.
        dg.DataSource.Sort(col, CurrentSortDirection)
        CurrentSortColumn = col

    End Sub

    ''' <summary>
    ''' Sorts the rows in a DataGridView when you click the column header.
    ''' </summary>
    ''' <param name="dgv">The DataGridView control to sort.</param>
    ''' <param name="col">The DataGridViewColumn to sort the data by.</param>
    ''' <param name="CurrentSortColumn">The DataGridViewColumn currently used to sort the data.</param>
    ''' <param name="CurrentSortDirection">The ListSortDirection currently used (either ascending or descending).</param>
    Public Shared Sub SortDataGridView(ByVal dgv As DataGridView, _
                                       ByVal col As DataGridViewColumn, _
                                       ByRef CurrentSortColumn As DataGridViewColumn, _
                                       ByRef CurrentSortDirection As System.ComponentModel.ListSortDirection)

        ' The direction toggles only when the same column object is clicked again. A different
        ' column keeps the previous direction: after "Name" descending, clicking "Date" sorts
        ' "Date" descending.
        If CurrentSortColumn IsNot Nothing AndAlso CurrentSortColumn Is col Then
            'If we are sorting the same column as last time then toggle the sort direction
            If CurrentSortDirection = ListSortDirection.Ascending Then
                CurrentSortDirection = ListSortDirection.Descending
            Else
                CurrentSortDirection = ListSortDirection.Ascending
            End If
        End If

        'Sort the column
        dgv.Sort(col, CurrentSortDirection)

        'Save the sort settings
        If CurrentSortDirection = ListSortDirection.Ascending Then
            ' The glyph direction stored on the header cell is what PaintSortGlyphOnDGVHeader
            ' later reads to decide which triangle to draw.
            col.HeaderCell.SortGlyphDirection = SortOrder.Ascending
        Else
            col.HeaderCell.SortGlyphDirection = SortOrder.Descending
        End If
        CurrentSortColumn = col

        'Remove the sort direction for all other columns
        Dim nCnt As Integer, c As DataGridViewColumn
        ' Clearing the glyph on every other column ensures at most one header shows a sort
        ' indicator.
        For nCnt = 0 To dgv.ColumnCount - 1
            c = dgv.Columns(nCnt)
            If c IsNot col AndAlso c.HeaderCell IsNot Nothing Then
                c.HeaderCell.SortGlyphDirection = SortOrder.None
            End If
        Next
    End Sub

    ''' <summary>
    ''' Disables only leaf controls. Containers that have children are recursed into but stay
    ''' enabled themselves, and a container with no children is treated as a leaf and disabled.
    ''' </summary>
    Public Shared Sub DisableAllChildControls(ByVal container As Control)

        Dim c As Control

        For Each c In container.Controls
            ' Recursion goes to any depth, so controls nested in panels or group boxes inside
            ' container are reached.
            If c.Controls.Count > 0 Then
                DisableAllChildControls(c)
            Else
                c.Enabled = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Mirror of DisableAllChildControls: enables leaf controls at any depth and leaves containers
    ''' that have children untouched.
    ''' </summary>
    Public Shared Sub EnableAllChildControls(ByVal container As Control)

        Dim c As Control

        For Each c In container.Controls
            If c.Controls.Count > 0 Then
                EnableAllChildControls(c)
            Else
                c.Enabled = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' Makes leaf input controls non-editable at any depth. Other leaf types, such as buttons and
    ''' labels, are left as they are.
    ''' </summary>
    Public Shared Sub LockAllChildControls(ByVal Form As System.Windows.Forms.Control)

        Dim Ctl As System.Windows.Forms.Control

        For Each Ctl In Form.Controls
            If Ctl.Controls.Count > 0 Then
                LockAllChildControls(Ctl)
            Else
                ' A TextBox is made read-only rather than disabled, so its text can still be
                ' selected and copied. RichTextBox and MaskedTextBox do not derive from TextBox
                ' and fall through every check here.
                If (TypeOf Ctl Is System.Windows.Forms.TextBox) Then
                    CType(Ctl, System.Windows.Forms.TextBox).ReadOnly = True
                Else
                    If (TypeOf Ctl Is System.Windows.Forms.ComboBox) Then
                        CType(Ctl, System.Windows.Forms.ComboBox).Enabled = False
                    Else
                        If (TypeOf Ctl Is System.Windows.Forms.RadioButton) Then
                            CType(Ctl, System.Windows.Forms.RadioButton).Enabled = False
                        Else
                            If (TypeOf Ctl Is System.Windows.Forms.CheckBox) Then
                                CType(Ctl, System.Windows.Forms.CheckBox).Enabled = False
                            Else
                                If (TypeOf Ctl Is System.Windows.Forms.ListBox) Then
                                    CType(Ctl, System.Windows.Forms.ListBox).Enabled = False
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reports whether a CellPainting event is for a column header cell, the only kind
    ''' PaintSortGlyphOnDGVHeader draws on; the grid argument is not consulted.
    ''' </summary>
    Public Shared Function IsDGVHeaderCellToPaintSortGlyphOn(ByVal dgv As DataGridView, ByVal e As DataGridViewCellPaintingEventArgs) As Boolean

        IsDGVHeaderCellToPaintSortGlyphOn = False
        ' RowIndex -1 means the header row. Example: (-1, 2) returns True, while the top-left
        ' corner cell (-1, -1) and any data cell return False.
        If e.RowIndex = -1 AndAlso e.ColumnIndex >= 0 Then IsDGVHeaderCellToPaintSortGlyphOn = True

    End Function
    ''' <summary>
    ''' Returns the requested TextFormatFlags based on the alignment value passed in.
    ''' </summary>
    ''' <param name="ContentAlignment">The DataGridViewContentAlignment to convert to the equivalent TextFormatFlags.</param>
    ''' <returns>Returns the TextFormatFlags.</returns>
    Private Shared Function GetTextFormatFlags(ByVal ContentAlignment As DataGridViewContentAlignment) As TextFormatFlags

        ' WordBreak is always included, so header text wraps across lines instead of being cut
        ' off.
        GetTextFormatFlags = TextFormatFlags.WordBreak

        ' TextFormatFlags.Left and Top are both zero, so TopLeft yields WordBreak alone, the same
        ' result as NotSet or any unlisted value. PaintSortGlyphOnDGVHeader therefore treats these
        ' as left-aligned.
        Select Case ContentAlignment
            Case DataGridViewContentAlignment.BottomCenter
                GetTextFormatFlags = GetTextFormatFlags Or TextFormatFlags.Bottom Or TextFormatFlags.HorizontalCenter
            Case DataGridViewContentAlignment.BottomLeft
                GetTextFormatFlags = GetTextFormatFlags Or TextFormatFlags.Bottom Or TextFormatFlags.Left
            Case DataGridViewContentAlignment.BottomRight
                GetTextFormatFlags = GetTextFormatFlags Or TextFormatFlags.Bottom Or TextFormatFlags.Right

            Case DataGridViewContentAlignment.MiddleCenter
                GetTextFormatFlags = GetTextFormatFlags Or TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter
            Case DataGridViewContentAlignment.MiddleLeft
                GetTextFormatFlags = GetTextFormatFlags Or TextFormatFlags.VerticalCenter Or TextFormatFlags.Left
            Case DataGridViewContentAlignment.MiddleRight
                GetTextFormatFlags = GetTextFormatFlags Or TextFormatFlags.VerticalCenter Or TextFormatFlags.Right

            Case DataGridViewContentAlignment.TopCenter
                GetTextFormatFlags = GetTextFormatFlags Or TextFormatFlags.Top Or TextFormatFlags.HorizontalCenter
            Case DataGridViewContentAlignment.TopLeft
                GetTextFormatFlags = GetTextFormatFlags Or TextFormatFlags.Top Or TextFormatFlags.Left
            Case DataGridViewContentAlignment.TopRight
                GetTextFormatFlags = GetTextFormatFlags Or TextFormatFlags.Top Or TextFormatFlags.Right
        End Select

    End Function

    ''' <summary>
    ''' Draws a column header cell itself: background, border and focus from the grid, then the
    ''' header text, then a triangle for the column's sort glyph when there is room. Meant to be
    ''' called from the grid's CellPainting handler.
    ''' </summary>
    Public Shared Sub PaintSortGlyphOnDGVHeader(ByVal dgv As DataGridView, ByVal e As DataGridViewCellPaintingEventArgs)

        ' Only column header cells are drawn; the corner cell, row headers and data cells keep
        ' default painting.
        If dgv Is Nothing OrElse e.RowIndex <> -1 OrElse e.ColumnIndex < 0 Then Exit Sub
        Dim c As DataGridViewColumn = dgv.Columns(e.ColumnIndex)
        Dim nWidthFor12Pt As Integer
        If c.HeaderCell Is Nothing Then Exit Sub
        Dim DefaultForeColor As Color = dgv.ForeColor, BackColor As Color = Color.Transparent
        Dim DefaultFont As Font = dgv.Font
        If e.CellStyle IsNot Nothing Then
            DefaultForeColor = e.CellStyle.ForeColor
            If e.CellStyle.Font IsNot Nothing Then DefaultFont = e.CellStyle.Font
        End If

        Try
            ' The font is rebuilt in pixels from its point size at the device's vertical DPI.
            ' Example: a 9-point font at 96 DPI gives 9 / 72 * 96 = 12 pixels.
            Using f As Drawing.Font = New Font(DefaultFont.FontFamily, DefaultFont.SizeInPoints / 72 * e.Graphics.DpiY, DefaultFont.Style, GraphicsUnit.Pixel)
                ' Content is left out of these parts, so the grid's own header text and sort glyph
                ' are not drawn and the code below supplies both.
                e.Paint(e.CellBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border Or DataGridViewPaintParts.Focus)
                Dim rc As Rectangle = e.CellBounds
                ' Text and glyph are placed inside the cell inset by 3 pixels on left and right, 2
                ' at the top and 3 at the bottom.
                rc.X = rc.X + 3 : rc.Width = rc.Width - 6
                rc.Y = rc.Y + 2 : rc.Height = rc.Height - 5
                ' Using the cell's alignment keeps the custom text in the same position the grid
                ' would have used.
                Dim tff As TextFormatFlags = GetTextFormatFlags(e.CellStyle.Alignment)
                Dim sz As New Size(rc.Width, rc.Height)
                TextRenderer.DrawText(e.Graphics, c.HeaderText, f, rc, DefaultForeColor, BackColor, tff)
                ' The measured size uses the same font, bounds and flags as the drawing, so
                ' sz.Width is the width the text actually took.
                sz = TextRenderer.MeasureText(e.Graphics, c.HeaderText, f, sz, tff)
                ' The glyph is as tall and as wide as one line of the font, with a floor of 8
                ' pixels so it stays visible with small fonts.
                Dim n As Integer = f.GetHeight() : If f.GetHeight() < 8 Then n = 8
                nWidthFor12Pt = n
                ' nTop centres the glyph vertically in the inset rectangle. Example: height 20 and
                ' n 12 give an offset of 4.
                Dim nTop As Integer = rc.Top + (rc.Height - n) \ 2, nLeft As Integer = 0
                ' Right-aligned text puts the glyph at the left edge. A value of -1 marks that
                ' text plus glyph would overlap, and the glyph is then skipped.
                If (tff And TextFormatFlags.Right) <> 0 Then
                    If sz.Width + nWidthFor12Pt > rc.Width Then
                        nLeft = -1 ' special case
                    Else
                        nLeft = rc.Left
                    End If
                ElseIf (tff And TextFormatFlags.HorizontalCenter) <> 0 Then
                    ' Centred text needs room for a glyph-width margin on both sides. Example: rc
                    ' width 94, text 70, n 12 gives 70 + 24 = 94, which still fits.
                    If sz.Width + 2 * nWidthFor12Pt > rc.Width Then
                        nLeft = -1 ': special case
                    Else
                        nLeft = rc.Right - nWidthFor12Pt
                    End If
                Else
                    ' Left-aligned text, including TopLeft and NotSet, puts the glyph at the right
                    ' edge when text plus one glyph width fits.
                    If sz.Width + nWidthFor12Pt > rc.Width Then
                        nLeft = -1 ': special case
                    Else
                        nLeft = rc.Right - nWidthFor12Pt
                    End If
                End If
                ' Requiring nLeft above 0 skips the glyph both for the -1 no-room marker and for a
                ' rectangle starting at or left of the cell area's origin.
                If c.HeaderCell.SortGlyphDirection <> SortOrder.None AndAlso nLeft > 0 Then
                    Dim nBottom As Integer = nTop + n, nRight As Integer = nLeft + nWidthFor12Pt
                    If c.HeaderCell.SortGlyphDirection = SortOrder.Ascending Then
                        Using b As SolidBrush = New SolidBrush(DefaultForeColor)
                            ' Ascending draws an upward triangle: apex at the top centre, base
                            ' along the bottom.
                            e.Graphics.FillPolygon(b, New Point() {New Point(nLeft + (nWidthFor12Pt \ 2), nTop), New Point(nLeft, nBottom), New Point(nRight, nBottom)})
                        End Using
                    ElseIf c.HeaderCell.SortGlyphDirection = SortOrder.Descending Then
                        Using b As SolidBrush = New SolidBrush(DefaultForeColor)
                            ' Descending draws the mirror image: apex at the bottom centre, base
                            ' along the top.
                            e.Graphics.FillPolygon(b, New Point() {New Point(nLeft + (nWidthFor12Pt \ 2), nBottom), New Point(nLeft, nTop), New Point(nRight, nTop)})
                        End Using
                    End If
                End If
                ' Handled stops the grid from painting the cell again. It is set last, so if
                ' anything above throws, the exception is swallowed and the grid does its normal
                ' painting of the cell.
                e.Handled = True
            End Using
        Catch ex As Exception
        End Try
    End Sub
End Class
