' Binds a DataGridView to a DataTable on a shown form, so the grid has real rows and cells to
' click or draw. It raises the grid's protected mouse and click methods through reflection. Each
' test then reads either the bound row, after EndEdit commits the edit, or the pixels the grid
' drew.
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>A 'Y'/'N' check box column of a window's grid (the violation types' Active, U5) toggles between its values.</summary>
Public Class CheckBoxCellTests

    <Fact>
    Public Sub ClickingTheCheckBoxOfAYRowWritesN()
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), grid As New DataGridView(), table As New DataTable()
            ' TrueValue and FalseValue map the text column's Y and N to checked and unchecked, so
            ' a toggle from Y must write N.
            grid.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "Active", .DataPropertyName = "Active", .TrueValue = "Y", .FalseValue = "N"})
            table.Columns.Add("Active", GetType(String))
            table.Rows.Add("Y")
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            grid.CurrentCell = grid(0, 0)
            ' Raising only the content click on the current cell, as a click on the box does;
            ' EndEdit then pushes the flipped value into the row.
            GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, 0)})
            grid.EndEdit()

            Assert.Equal("N", table.Rows(0)("Active"))
        End Using
    End Sub

    <Fact>
    Public Sub AClickWhoseWindowWritesTheNewValueIntoTheRowFirstKeepsIt()
        ' As the adjunctive eligibility window's Active (U4): its CellContentClick writes the flipped value into the row.
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), grid As New DataGridView(), table As New DataTable()
            grid.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "Active", .DataPropertyName = "Active", .TrueValue = "Y", .FalseValue = "N"})
            table.Columns.Add("Active", GetType(String))
            table.Rows.Add("N")
            ' The handler writes the flipped value into the row itself; the grid's own toggle,
            ' committed later by EndEdit, must leave Y rather than flip it back to N.
            AddHandler grid.CellContentClick, Sub(sender, e) table.Rows(0)("Active") = "Y"
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            grid.CurrentCell = grid(0, 0)
            ' A left-button mouse-down at a point inside the cell comes before the content click,
            ' as it does in a real click.
            GetType(DataGridView).GetMethod("OnCellMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellMouseEventArgs(0, 0, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
            GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, 0)})
            grid.EndEdit()

            Assert.Equal("Y", table.Rows(0)("Active"))
        End Using
    End Sub

    <Fact>
    Public Sub ABooleanKeptAsTheTextTrueIsDrawnChecked()
        ' As the food items list (U1) shows its items' Active, a Boolean read from XML into a text column ("true").
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), grid As New DataGridView With {.Size = New Drawing.Size(200, 100), .RowHeadersVisible = False}, table As New DataTable()
            ' A Boolean ValueType over a String column: the cell must treat the text true as
            ' checked.
            grid.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "Active", .DataPropertyName = "IsActive", .ValueType = GetType(Boolean)})
            table.Columns.Add("IsActive", GetType(String))
            table.Rows.Add("true")
            table.Rows.Add("false")
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            Using picture As New Drawing.Bitmap(grid.Width, grid.Height)
                grid.DrawToBitmap(picture, New Drawing.Rectangle(0, 0, grid.Width, grid.Height))
                ' Counts pixels darker than brightness 0.3 inside the cell, two pixels in from
                ' each edge to skip its borders; a drawn check mark adds dark pixels, so the true
                ' row must count more.
                Dim dark = Function(row As Integer) As Integer
                               Dim cell As Drawing.Rectangle = grid.GetCellDisplayRectangle(0, row, False)
                               Return (From x In Enumerable.Range(cell.X + 2, cell.Width - 4), y In Enumerable.Range(cell.Y + 2, cell.Height - 4) Where picture.GetPixel(x, y).GetBrightness() < 0.3).Count()
                           End Function
                Assert.True(dark(0) > dark(1))
            End Using
        End Using
    End Sub

End Class
