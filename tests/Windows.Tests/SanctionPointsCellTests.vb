' Checks that a number typed into a grid's numeric up-down cell reaches the bound object: a
' one-column grid is bound to a single MonitoringArea with 3 sanction points, the form is shown,
' and the row's cell is swapped for a NumericUpDownCell. An edit then replaces the value with "7",
' which must arrive on the bound item as the Short 7.
Imports System.ComponentModel
Imports System.Windows.Forms

''' <summary>A monitoring visit's sanction points override (064 frmMonitoringVisit's up-down cells of 061) takes a number typed.</summary>
Public Class SanctionPointsCellTests

    <Fact>
    Public Sub ANumberTypedOverTheSanctionPointsIsKept()
        Using form As New Form(), grid As New DataGridView()
            grid.AutoGenerateColumns = False
            grid.Columns.Add(New WIC.Windows.Common.DataGridViewNumericUpDown With {.Name = "SanctionPoints", .DataPropertyName = "SanctionPoints"})
            form.Controls.Add(grid)
            Dim areas As New BindingList(Of WIC.Vendor.MonitoringArea) From {New WIC.Vendor.MonitoringArea With {.SanctionPoints = 3}}
            grid.DataSource = areas
            form.Show()
            ' The row exists only once the grid is bound and shown, so the cell is swapped here,
            ' with no decimals, a maximum of 1000 and format "0".
            grid.Rows(0).Cells("SanctionPoints") = New WIC.Windows.Common.NumericUpDownCell With {.DecimalPlaces = 0D, .Maxvalue = 1000D, .FormatString = "0"}

            grid.CurrentCell = grid(0, 0)
            grid.BeginEdit(True)
            grid.EditingControl.Text = "7"
            ' Marking the cell dirty lets EndEdit commit the typed text through the cell into the
            ' bound MonitoringArea.
            grid.NotifyCurrentCellDirty(True)
            grid.EndEdit()

            Assert.Equal(7S, areas(0).SanctionPoints)
        End Using
    End Sub

End Class
