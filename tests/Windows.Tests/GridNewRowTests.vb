Imports System.Windows.Forms

''' <summary>061's grid adds rows to its bound list as the notification list (U6) does: its UserAddedRow handler gives the id.</summary>
Public Class GridNewRowTests

    <Fact>
    Public Sub TwoRowsAddedToAnEmptyListAreSavedWithTheirIdsAndNames()
        Using form As New Form(), grid As New WIC.Windows.Common.EditableDataGridView(), table As New DataTable()
            table.Columns.Add("ID", GetType(Integer)).AllowDBNull = False
            table.Columns.Add("Name", GetType(String))
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "ID", .DataPropertyName = "ID", .Visible = False})
            grid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Name", .DataPropertyName = "Name"})
            AddHandler grid.UserAddedRow, Sub(sender, e) grid.CurrentRow.Cells("ID").Value = table.Rows.Count + 1
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            For Each name As String In {"Ann", "Bob"}
                grid.CurrentCell = grid(1, grid.NewRowIndex)
                grid.CurrentCell.Value = name
            Next
            grid.CurrentCell = grid(1, 0)

            Assert.Equal({"1 Ann", "2 Bob"}, table.Rows.Cast(Of DataRow)().Select(Function(row) row("ID") & " " & row("Name")))
            Assert.Equal(3, grid.Rows.Count)
        End Using
    End Sub

End Class
