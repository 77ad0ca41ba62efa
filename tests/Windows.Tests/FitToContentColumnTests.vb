' Two tests run DgvColDescription.Setup over the column descriptions nested, non-public, inside
' frmInvAud and check the layout that results. Every visible column must be at least as wide as
' its heading text. An auto-sizing header row must be tall enough for a two-line heading. The form
' is shown first so the grid can measure text.
Imports System.Windows.Forms

''' <summary>061's DgvColDescription.Setup over the Inventory Audit summary grid's columns (064 frmInvAud), whose counts are "fit to content".</summary>
Public Class FitToContentColumnTests

    <Fact>
    Public Sub AFitToContentColumnTakesTheWidthOfItsHeading()
        Using form As New Form(), grid As New DataGridView()
            form.Controls.Add(grid)
            form.Show()
            ' The nested type is non-public, so it is found by reflection with NonPublic;
            ' GetNestedType returns Nothing if the name no longer matches.
            Dim cols As Type = GetType(WIC.Windows.Vendor.frmInvAud).GetNestedType("dgvCols", Reflection.BindingFlags.NonPublic)

            WIC.Windows.Common.DgvColDescription.Setup(grid, cols, True, False, True)

            For Each c As DataGridViewColumn In grid.Columns
                ' Hidden columns draw no heading, so their width is not checked.
                If Not c.Visible Then Continue For
                Dim heading As Integer = TextRenderer.MeasureText(c.HeaderText, grid.ColumnHeadersDefaultCellStyle.Font).Width
                Assert.True(c.Width >= heading, c.HeaderText & ": " & c.Width & " < " & heading)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AnAutoSizeHeaderRowHoldsBothLinesOfItsHeadings()
        Using form As New Form(), grid As New DataGridView()
            form.Controls.Add(grid)
            form.Show()
            ' Wrapping and auto-sizing are set before Setup runs, so the headings are laid out
            ' with wrapping on.
            grid.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
            grid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            Dim cols As Type = GetType(WIC.Windows.Vendor.frmInvAud).GetNestedType("dgvCols", Reflection.BindingFlags.NonPublic)

            WIC.Windows.Common.DgvColDescription.Setup(grid, cols, True, False, True)

            ' The measured height of the two lines "1st" and "Storage" is the least that such a
            ' heading needs, and the assertion adds the further pixels noted below.
            Dim heading As Integer = TextRenderer.MeasureText("1st" & vbCrLf & "Storage", grid.ColumnHeadersDefaultCellStyle.Font).Height
            ' Mono draws the second line in 4 pixels more than the two lines' height.
            Assert.True(grid.ColumnHeadersHeight >= heading + 4, grid.ColumnHeadersHeight & " < " & heading + 4)
        End Using
    End Sub

End Class
