' Grid variant that puts the base grid into single-select mode at layout time and again after
' every mouse-up.
Imports System.Drawing
Imports Infragistics.Win.UltraWinGrid
Public Class SingleSelectDataGrid
    Inherits SmartDataGrid

#Region "Overridden Properties and Methods"
    Private Shadows Sub SingleSelectDataGrid_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Me.InitializeLayout
        MyBase.SelectionMode = SelectionMode.SingleSelect
    End Sub

    Private Shadows Sub SingleSelectDataGrid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' If the active row is not tracked, the list becomes just that row's index, so list {3}
        ' with active row 7 becomes {7}, and the highlight is reapplied.
        If Me.ActiveRow IsNot Nothing AndAlso Not Me.mSelectedGridItems.Contains(Me.ActiveRow.Index) Then
            Me.mSelectedGridItems.Clear()
            Me.mSelectedGridItems.Add(Me.ActiveRow.Index)

            Me.MakeSelectionsVisible()
        End If

        MyBase.SelectionMode = SelectionMode.SingleSelect
    End Sub
#End Region

End Class
