Imports WIC.FoodInstruments
Imports WIC.Windows.FoodInstruments

''' <summary>
''' F1, offline at the Central Clinic: Food Prescription > Edit > Milk 4 -> 5 takes a special prescription
''' with its end date and physician "Dr. Maria Lopez"; the prescription is saved and reopened as the window shows it
''' (009 frmFoodPrescription2: the row's SpecialRXInfo from the stored item, into frmFoodPrescriptionEditItem). The
''' name was stored cut to 10 characters ("Dr. Maria "), and the window's start, end and physician labels were lower
''' than a line of their text, which Mono does not draw.
''' </summary>
Public Class SpecialPrescriptionPhysicianJobTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub TheEndDateAndTheWholePhysicianComeBackOnReopening()
        Dim ends As Date = Today.AddMonths(3)
        Dim milk As New FoodPrescriptionItem("00000101", 101, Today, 5D)
        Dim reasons As New FoodPrescriptionItemReasons()
        reasons.Add(New FoodPrescriptionItemReason() With {.ReasonCode = "1"})
        milk.UpdateFoodPrescriptionItem(New SpecialRXInfo() With {.StartDate = Today, .EndDate = ends, .PhysicansName = "Dr. Maria Lopez", .ReasonCodes = reasons})
        Dim prescription As New FoodPrescription() With {.StateWicId = "00000101", .PrescriptionDate = Today, .WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant, .FoodPrescriptionItems = New FoodPrescriptionItems()}
        prescription.FoodPrescriptionItems.Add(milk)
        WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodPrescription(prescription)

        Dim reopened As FoodPrescriptionItem = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescriptions("00000101", Today, #3/8/1994#).Cast(Of FoodPrescription)() _
            .Single(Function(p) p.PrescriptionDate = Today).FoodPrescriptionItems.Cast(Of FoodPrescriptionItem)().Single()
        Dim input As New CalculatorInputData(WIC.Common.Enums.WicStatusCode.Pregnant, #3/8/1994#, Today, "4", False, False)
        input.LoadFoodLimits()
        Using window As New frmFoodPrescriptionEditItem(New FoodItemCalculator2(input, 101, 0, False), New FoodInfo().GetFoodItem(101), reopened, reopened.ItemQuantity, New SpecialRXInfo(reopened), Today, Today.AddMonths(6), Nothing)
            window.Show()
            System.Windows.Forms.Application.DoEvents()
            Dim label = Function(name As String) CType(window.Controls.Find(name, True).Single(), System.Windows.Forms.Label)

            Assert.Equal(ends.ToString("MM/dd/yyyy"), label("lblEndDate").Text)
            Assert.Equal("Dr. Maria Lopez", label("lblPhysician").Text)
            Assert.All({"lblStartDate", "lblEndDate", "lblPhysician"}, Sub(name) Assert.True(label(name).Height > label(name).Font.Height, name))
        End Using
    End Sub

End Class
