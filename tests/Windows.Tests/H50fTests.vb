''' <summary>
''' Issue 50: the Food Adjustment Wizard's change page (062 frmEBTFoodAdjWiz_ChangeFoodIssued) lays its grid's rows no
''' lower than their text, which Mono draws only when the line fits whole, so the issued row's values show.
''' </summary>
Public Class H50fTests

    <Fact>
    Public Sub TheChangePageRowsAreNoLowerThanTheirText()
        Using page As New WIC.Windows.Participant.frmEBTFoodAdjWiz_ChangeFoodIssued(Nothing, "1", Nothing, Nothing)
            Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            GetType(WIC.Windows.Participant.frmEBTFoodAdjWiz_ChangeFoodIssued).GetMethod("LoadGrid", flags).Invoke(page, Nothing)
            Dim grid As System.Windows.Forms.DataGridView = CType(GetType(WIC.Windows.Participant.frmEBTFoodAdjWiz_ChangeFoodIssued).GetProperty("dgv", flags).GetValue(page), System.Windows.Forms.DataGridView)
            Assert.True(grid.RowTemplate.Height >= grid.Font.Height + 6)
        End Using
    End Sub

End Class
