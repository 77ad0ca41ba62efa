' Two tests check CtlReportInputBase's report-by choice. After locations are bound to the food
' center list, checking the by-agency button should disable the list and leave it with no items.
' With a report invoker attached, the by-agency button should be visible. A nested subclass turns
' the list on in its constructor, because ShowFoodCenterListBox is set from within the type.
Imports System.Windows.Forms
Imports WIC.Windows.Common

''' <summary>
''' D3 (DirectDistribution, File > Reports, Food Distribution Report - Agency): reported by agency, the greyed Food
''' Center(s) list is cleared of the clinic locations bound to it (under Mono they stayed, shown as type names).
''' </summary>
Public Class FoodCenterListTests

    Private Class FoodCenterInput
        Inherits CtlReportInputBase
        Public Sub New()
            ' This is set in the constructor, so the list is on before the control is added to the
            ' form.
            ShowFoodCenterListBox = True
        End Sub
    End Class

    <Fact>
    Public Sub ReportedByAgencyTheGreyedFoodCenterListHoldsNoLocations()
        Using form As New Form(), input As New FoodCenterInput()
            form.Controls.Add(input)
            form.Show()
            Dim centers As New WIC.Security.Locations()
            For Each name As String In {"Central Agency - Central Clinic", "Central Agency - North Clinic"}
                Dim center As New WIC.Security.Location()
                center.LocationName = name
                ' The cast to ArrayList lets locations be added to the Locations collection
                ' directly.
                CType(centers, ArrayList).Add(center)
            Next
            WIC.Common.Utilities.BindListControl(input.lstFoodCenter, centers, "LocationName", "LocationId")
            ' The test first checks that the bound items show their names, so an empty list after
            ' the switch means the items were removed and not simply never shown.
            Assert.Equal("Central Agency - North Clinic", input.lstFoodCenter.GetItemText(input.lstFoodCenter.Items(1)))

            ' Controls.Find with searchAllChildren True reaches the radio button wherever it sits
            ' inside the control.
            CType(input.Controls.Find("rdoReportByAgency", True)(0), RadioButton).Checked = True

            Assert.False(input.lstFoodCenter.Enabled)
            Assert.Empty(input.lstFoodCenter.Items)
        End Using
    End Sub

    <Fact>
    Public Sub AStateReportReportedByStateOffersAgency()
        Using form As New Form(), input As New CtlReportInputBase()
            form.Controls.Add(input)
            ' CType(Nothing, Icon) selects the constructor overload that takes an Icon.
            input.ReportInvoker = New WIC.Windows.Participant.BfDurationIsBfInvoker(CType(Nothing, System.Drawing.Icon))
            form.Show()
            Assert.True(CType(input.Controls.Find("rdoReportByAgency", True)(0), RadioButton).Visible)
        End Using
    End Sub

End Class
