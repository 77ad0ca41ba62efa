' Checks that selecting a row in SearchResultsControl's grid enables its Edit, Copy and Delete
' buttons. The control is shown on a form with all three buttons switched on, given a read-only
' grid of two question rows, and row 0 is selected. The buttons are read by reflection and all
' three must be enabled, with the current cell on row 0.
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>Maintain Local Nutrition Assessment Questions (062 frmInterviewAgencyQuestions): the row a search
''' selects in 061's search results (SelectRow) can be edited, copied and deleted.</summary>
Public Class SearchResultsSelectionTests

    <Fact>
    Public Sub TheRowASearchSelectsCanBeEditedAndDeleted()
        Using form As New Form(), results As New WIC.Windows.Common.SearchResultsControl()
            results.ShowEditButton = True
            results.ShowCopyButton = True
            results.ShowDeleteButton = True
            form.Controls.Add(results)
            form.Show()
            With results.dgvResults
                .StyleAsReadOnly()
                .AddColumn("QuestionName", GetType(String))
                .Rows.Add("TSTQA")
                .Rows.Add("TSTQB")

                .SelectRow(0)
            End With

            ' Public and NonPublic are both given so each button property is found whatever its
            ' access.
            Dim member As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
            ' Results follow the order "btnEdit", "btnCopy", "btnDelete", so the expected array is
            ' all True.
            Assert.Equal({True, True, True}, {"btnEdit", "btnCopy", "btnDelete"}.Select(Function(name) CType(results.GetType().GetProperty(name, member).GetValue(results), Button).Enabled).ToArray())
            Assert.Equal(0, results.dgvResults.CurrentCell.RowIndex)
        End Using
    End Sub

End Class
