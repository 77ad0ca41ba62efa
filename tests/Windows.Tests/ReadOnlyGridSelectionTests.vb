' Binds a one-row table to the grid in read-only mode and selects that row through SelectRow. It
' counts SelectionChanged and CurrentCellChanged apart, so it can check that only the selection
' event is raised.
Imports System.Windows.Forms

''' <summary>061's row-select grid in the read-only mode the direct-distribution counter's participant list uses (D1).</summary>
Public Class ReadOnlyGridSelectionTests

    <Fact>
    Public Sub SelectingTheFirstRowOfANewListTellsOfTheSelectionNotOfACellChange()
        Using form As New Form(), grid As New WIC.Windows.Common.DataGrid(), table As New DataTable("FoodInstruments")
            table.Columns.Add("FoodInstrumentID", GetType(Integer))
            table.Rows.Add(70001)
            grid.Mode = WIC.Windows.Common.SelectionMode.ReadOnly
            form.Controls.Add(grid)
            form.Show()
            grid.DataSource = table.DefaultView
            Dim selections As Integer, cellChanges As Integer
            ' The handlers attach after binding, so only the events raised by SelectRow are
            ' counted.
            AddHandler grid.SelectionChanged, Sub() selections += 1
            AddHandler grid.CurrentCellChanged, Sub(s, e) cellChanges += 1

            grid.SelectRow(0)

            Assert.Equal(1, selections)
            Assert.Equal(0, cellChanges)
        End Using
    End Sub

End Class
