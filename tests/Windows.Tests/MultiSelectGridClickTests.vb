' Drives the row-select grid in multiple-row mode with simulated left clicks. It counts
' SelectionChanged events and reads the marks through IsSelected and SelectedRowCount. The nested
' grid subclass reaches the protected mouse handlers, and Codes builds the one-column list of risk
' factor codes that is bound before clicking.
Imports System.Windows.Forms

''' <summary>061's row-select grid in the multiple-row mode the certification's available risk factors use (F2).</summary>
Public Class MultiSelectGridClickTests

    Private Class ClickedGrid
        Inherits WIC.Windows.Common.DataGrid
        Public Sub ClickRow(ByVal row As Integer)
            Dim cell As Drawing.Rectangle = GetCellBounds(row, 0)
            ' Aims two pixels inside the left edge and at the vertical middle of the row's first
            ' cell, so the press lands on that row. A press followed by a release makes one click.
            Dim e As New MouseEventArgs(MouseButtons.Left, 1, cell.X + 2, cell.Y + cell.Height \ 2, 0)
            OnMouseDown(e)
            OnMouseUp(e)
        End Sub
    End Class

    <Fact>
    Public Sub APlainClickMarksTheClickedRowAloneAndTellsOfIt()
        Using form As New Form(), grid As New ClickedGrid()
            grid.Mode = WIC.Windows.Common.SelectionMode.Multiple
            grid.ReadOnly = True
            grid.Size = New Drawing.Size(300, 200)
            form.Controls.Add(grid)
            form.Show()
            grid.DataSource = Codes("134", "201", "401")
            Dim selections As Integer
            AddHandler grid.SelectionChanged, Sub() selections += 1

            grid.ClickRow(1)
            grid.ClickRow(2)

            ' Each click raises exactly one selection change, and the second click replaces the
            ' first mark rather than adding to it.
            Assert.Equal(2, selections)
            Assert.False(grid.IsSelected(1))
            Assert.True(grid.IsSelected(2))
            Assert.Equal(1, grid.SelectedRowCount)
        End Using
    End Sub

    <Fact>
    Public Sub ANewListLeavesNoRowMarkedAndTakesTheNextClick()
        Using form As New Form(), grid As New ClickedGrid()
            grid.Mode = WIC.Windows.Common.SelectionMode.Multiple
            grid.ReadOnly = True
            grid.Size = New Drawing.Size(300, 200)
            form.Controls.Add(grid)
            form.Show()
            grid.DataSource = Codes("134", "201", "401")
            grid.ClickRow(2)

            ' Add took 401: the window shows the list without it.
            grid.BindingContext = New BindingContext()
            grid.DataSource = Codes("134", "201")
            Assert.Equal(0, grid.SelectedRowCount)

            grid.ClickRow(0)
            Assert.True(grid.IsSelected(0))
            Assert.Equal(1, grid.SelectedRowCount)
        End Using
    End Sub

    Private Shared Function Codes(ByVal ParamArray values() As String) As DataView
        Dim table As New DataTable("RiskFactorReferences")
        table.Columns.Add("RiskFactorCode", GetType(String))
        For Each code As String In values
            table.Rows.Add(code)
        Next
        Return table.DefaultView
    End Function

End Class
