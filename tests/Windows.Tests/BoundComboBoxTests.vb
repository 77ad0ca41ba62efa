Imports System.Windows.Forms

''' <summary>A window's combo box bound to a table (the base food category limits' criteria, U1) keeps its item.</summary>
Public Class BoundComboBoxTests

    <Fact>
    Public Sub TheItemChosenStaysChosenWhenTheTablesChangesAreAccepted()
        ' As the base food category limits window's Save accepts its dataset's changes, the criteria's <ALL> rows among them.
        Using form As New DRALENIA.BPDS.Windows.Forms.Form(), box As New ComboBox(), table As New DataTable()
            table.Columns.Add("ID")
            table.Columns.Add("Description")
            table.Rows.Add("0", "<ALL>")
            table.Rows.Add("1", "Milk")
            form.Controls.Add(box)
            box.ValueMember = "ID"
            box.DisplayMember = "Description"
            box.DataSource = table
            form.Show()
            box.SelectedIndex = 1

            table.AcceptChanges()

            Assert.Equal("1", box.SelectedValue)
        End Using
    End Sub

End Class
