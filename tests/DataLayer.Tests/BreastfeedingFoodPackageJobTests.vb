Imports WIC.Windows.FoodInstruments

''' <summary>
''' F2/F5 (issue 60), offline at the Central Clinic: a breastfeeding woman's food limits go by her infants' highest
''' breastfeeding amount (055 Participant.GetFoodLimitBFAmount: '2' with a partially breastfed infant, '4' before an
''' infant is recorded); with no limits for those amounts her default package's milk and cereal were cut to 0.
''' </summary>
Public Class BreastfeedingFoodPackageJobTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub ABreastfeedingWomanKeepsHerMilkAndCereal()
        For Each infantAmount In {"2", Nothing}
            Dim mother As New WIC.Participant.Participant()
            mother.Member = New WIC.Participant.Member() With {.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding, .DateOfBirth = #5/10/1995#}
            mother.PostPartumInfants = New WIC.Participant.PostPartumInfants()
            If infantAmount IsNot Nothing Then mother.PostPartumInfants.Add(New WIC.Participant.PostPartumInfant() With {.AmountBreastfeedingCode = infantAmount})

            Dim input As New CalculatorInputData(mother, Today)
            input.LoadFoodLimits()

            Assert.Equal(If(infantAmount, "4"), input.BreastfeedingAmount)
            Assert.Equal(4D, New FoodItemCalculator2(input, 101, 0, False).MaxQty)
            Assert.Equal(36D, New FoodItemCalculator2(input, 102, 0, False).MaxQty)
        Next
    End Sub

End Class
