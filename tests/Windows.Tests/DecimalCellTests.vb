' Two tests open the editor of a DataGridViewDecimalColumn cell bound to a Decimal column and
' check the text it starts with: the stored value, or "0" when the row holds DBNull. Each test
' sets CurrentCell and then calls BeginEdit, so the grid makes its editing control for that cell.
Imports System.Windows.Forms

''' <summary>061's decimal cell edits in its decimal editor (the base food category limits' quantities, U1).</summary>
Public Class DecimalCellTests

    <Fact>
    Public Sub AQuantityCellOpensItsDecimalEditorOnItsValue()
        Using form As New Form(), grid As New DataGridView(), table As New DataTable()
            grid.Columns.Add(New WIC.Windows.Common.DataGridViewDecimalColumn With {.Name = "MaxQty", .DataPropertyName = "MaxQty"})
            table.Columns.Add("MaxQty", GetType(Decimal))
            ' 4D is a Decimal literal matching the column's type, and the editor is expected to
            ' show it as "4" with no trailing decimals.
            table.Rows.Add(4D)
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            grid.CurrentCell = grid(0, 0)
            grid.BeginEdit(True)

            Assert.IsType(Of WIC.Windows.Common.DataGridViewDecimalControl)(grid.EditingControl)
            Assert.Equal("4", grid.EditingControl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyQuantityCellOpensItsDecimalEditorOnZero()
        Using form As New Form(), grid As New DataGridView(), table As New DataTable()
            grid.Columns.Add(New WIC.Windows.Common.DataGridViewDecimalColumn With {.Name = "MaxQty", .DataPropertyName = "MaxQty"})
            table.Columns.Add("MaxQty", GetType(Decimal))
            ' DBNull is an empty quantity, and the editor is expected to open on "0" for it, not
            ' on empty text.
            table.Rows.Add(DBNull.Value)
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            grid.CurrentCell = grid(0, 0)
            grid.BeginEdit(True)

            Assert.Equal("0", grid.EditingControl.Text)
        End Using
    End Sub

End Class
