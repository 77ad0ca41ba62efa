Imports System.Windows.Forms

''' <summary>061's grid selects the first row of a list bound while the window loads (the rebate supplier's products, Fm3).</summary>
Public Class GridSelectTests

    <Fact>
    Public Sub TheFirstRowIsSelectedOnATabPageNotYetShown()
        Using form As New Form(), tabs As New TabControl(), grid As New WIC.Windows.Common.DataGrid(), table As New DataTable("Products")
            table.Columns.Add("Name")
            table.Rows.Add("Soy formula")
            tabs.TabPages.Add("Contact")
            tabs.TabPages.Add("Products")
            tabs.TabPages(1).Controls.Add(grid)
            form.Controls.Add(tabs)
            grid.BindingContext = New BindingContext()
            grid.DataSource = table

            grid.Select(0)

            Assert.True(grid.IsSelected(0))
        End Using
    End Sub

End Class
