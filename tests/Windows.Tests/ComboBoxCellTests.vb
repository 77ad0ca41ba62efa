' Two tests bind a combo box column to a lookup table, using the id as ValueMember and the text as
' DisplayMember. The cell should show the text for the id stored in the bound row, and a choice
' made by text or through the editor should write the matching id back to the row. Each test puts
' the form, grid and tables in one Using block, so they are disposed together. The form is shown
' before any cell is touched, so the grid has already made its rows from the bound table.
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
            ' The column is added before DataSource is set, so the "Type" data property binds to
            ' this column instead of one the grid would generate.
            grid.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "Type", .DataPropertyName = "Type", .DataSource = types, .ValueMember = "ID", .DisplayMember = "Text"})
            table.Columns.Add("Type", GetType(String))
            table.Rows.Add("1")
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            ' FormattedValue looks the stored "1" up through ValueMember and shows its
            ' DisplayMember, "Overcharging".
            Assert.Equal("Overcharging", grid(0, 0).FormattedValue)
            ' Display text is assigned here, and the test expects the bound row to receive that
            ' text's id, "2".
            grid(0, 0).Value = "Selling ineligible items"
            Assert.Equal("2", table.Rows(0)("Type"))
        End Using
    End Sub

    <Fact>
    Public Sub TheWindowIsToldOfTheEndOfTheEditAsAnItemIsChosenAndTheRowIsChanged()
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), grid As New WIC.Windows.Common.EditableDataGridView(), table As New DataTable(), items As New DataTable()
            items.Columns.Add("ID", GetType(Integer))
            items.Columns.Add("Text")
            items.Rows.Add(201, "Milk, 1 gallon")
            items.Rows.Add(205, "Milk, half gallon")
            table.Columns.Add("ParentID", GetType(Integer))
            ' AcceptChanges leaves the row Unchanged, so GetChanges afterwards returns only what
            ' the edit altered and not a row still marked Added.
            table.Rows.Add(201).AcceptChanges()
            grid.AllowUserToAddRows = False
            grid.Columns.Add(New DataGridViewComboBoxColumn With {.Name = "ParentID", .DataPropertyName = "ParentID", .DataSource = items, .ValueMember = "ID", .DisplayMember = "Text"})
            Dim ended As Object = Nothing
            ' The handler reads the cell at the moment CellEndEdit is raised, so the assertion
            ' shows that the new id was already in the cell when the window was told of the end of
            ' the edit.
            AddHandler grid.CellEndEdit, Sub(sender, e) ended = grid(e.ColumnIndex, e.RowIndex).Value
            form.Controls.Add(grid)
            grid.DataSource = table
            form.Show()

            grid.CurrentCell = grid(0, 0)
            grid.BeginEdit(True)
            Dim editor As ComboBox = DirectCast(grid.EditingControl, ComboBox)
            editor.SelectedIndex = 1
            ' OnSelectionChangeCommitted is protected, so reflection raises the event a user's
            ' pick would raise; setting SelectedIndex alone does not raise it. Index 1 is "Milk,
            ' half gallon", whose id is 205.
            GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(editor, {EventArgs.Empty})

            Assert.Equal(205, ended)
            Assert.Equal(205, table.GetChanges().Rows(0)("ParentID"))
        End Using
    End Sub

End Class
