Imports System.Windows.Forms

''' <summary>A combo box column of a window's grid listing items by text and keeping their ids (monitoring areas' violation type, U5).</summary>
Public Class ComboBoxCellTests

    <Fact>
    Public Sub TheCellShowsItsItemsTextAndKeepsTheIdOfTheTextChosen()
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), grid As New DataGridView(), table As New DataTable(), types As New DataTable()
            types.Columns.Add("ID")
            types.Columns.Add("Text")
            types.Rows.Add("1", "Overcharging")
            types.Rows.Add("2", "Selling ineligible items")
            grid.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "Type", .DataPropertyName = "Type", .DataSource = types, .ValueMember = "ID", .DisplayMember = "Text"})
            table.Columns.Add("Type", GetType(String))
            table.Rows.Add("1")
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            Assert.Equal("Overcharging", grid(0, 0).FormattedValue)
            grid(0, 0).Value = "Selling ineligible items"
            Assert.Equal("2", table.Rows(0)("Type"))
        End Using
    End Sub

End Class
