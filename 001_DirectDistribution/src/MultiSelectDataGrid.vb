' Grid variant that puts the base grid into multi-select mode at layout time and again after every
' mouse-up. It also hides row expansion on the band named by DataMember, in addition to band 0.
Imports System.Drawing
Imports Infragistics.Win.UltraWinGrid

Public Class MultiSelectDataGrid
    Inherits SmartDataGrid

#Region "Overridden Properties and Methods"
    Private Shadows Sub MultiSelectDataGrid_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles Me.InitializeLayout


        MyBase.SelectionMode = SelectionMode.MultiSelect

        ' This was to suppress the ability for the user to expand the rows
        If MyBase.DataMember IsNot Nothing Then
            e.Layout.Bands(MyBase.DataMember).Override.ExpansionIndicator = False
        End If

    End Sub

    Private Shadows Sub MultiSelectDataGrid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' When the active row is not already tracked, the tracked list is replaced by that one row
        ' index and the highlight is reapplied, so the active row always ends up tracked.
        If Me.ActiveRow IsNot Nothing AndAlso Not Me.mSelectedGridItems.Contains(Me.ActiveRow.Index) Then
            Me.mSelectedGridItems.Clear()
            Me.mSelectedGridItems.Add(Me.ActiveRow.Index)

            Me.MakeSelectionsVisible()
        End If

        MyBase.SelectionMode = SelectionMode.MultiSelect
    End Sub
#End Region

End Class
