Imports WIC.Windows.FoodInstruments

''' <summary>
''' F2/F5, offline at the Central Clinic: a breastfeeding woman's food limits go by her infants' highest
''' breastfeeding amount (055 Participant.GetFoodLimitBFAmount: '2' with a partially breastfed infant, '4' before an
''' infant is recorded); with no limits for those amounts her default package's milk and cereal were cut to 0.
''' </summary>
Public Class BreastfeedingFoodPackageJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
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

    ''' <summary>
    ''' Limits saved with Multiples N/A ('X') apply to a woman who is no mother of multiples: the cereal's item limit, and
    ''' the milk's association with a risk factor of her certification before all else; Limit Details reads the key.
    ''' </summary>
    <Fact>
    Public Sub LimitsForEitherMultiplesAndHerRiskFactorsAssociationApply()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO MEMBER (STATEWICID, HOUSEHOLDID, WICSTATUS, LASTNAME, FIRSTNAME, CERTIFICATIONID) VALUES ('20000081', '10000081', 'B', 'Lee', 'Amy', 81)")
        helper.ExecuteNonQuery("INSERT INTO RISKFACTOR (CERTIFICATIONID, RISKFACTORID) VALUES (81, '401')")
        helper.ExecuteNonQuery("INSERT INTO RiskFactorAssociation (FoodItemID, RiskFactorID, WICSTATUS, AGECATEGORYID, BREASTFEEDINGAMOUNT, Multiples, RiskFactorAssociationRule, MaxQty) VALUES (101, '401', 'B', '1', '1', 'X', 'S', 2)")
        helper.ExecuteNonQuery("INSERT INTO FoodItemLimits (FoodItemID, WICSTATUS, AGECATEGORYID, BREASTFEEDINGAMOUNT, Multiples, MaxQty, Active) VALUES (102, 'B', '1', '1', 'X', 30, 'Y')")
        Dim mother As New WIC.Participant.Participant()
        mother.StateWicId = "20000081"
        mother.Member = New WIC.Participant.Member() With {.WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding, .DateOfBirth = #5/10/1995#}
        mother.PostPartumInfants = New WIC.Participant.PostPartumInfants()
        mother.PostPartumInfants.Add(New WIC.Participant.PostPartumInfant() With {.AmountBreastfeedingCode = "1"})

        Dim input As New CalculatorInputData(mother, Today)
        input.LoadFoodLimits()

        Dim milk As New FoodItemCalculator2(input, 101, 0, False), cereal As New FoodItemCalculator2(input, 102, 0, False)
        Assert.Equal({"2 B11NX-R:401", "30 B11NX-F"}, {milk.MaxQty.ToString("0") & " " & milk.LimitDesc, cereal.MaxQty.ToString("0") & " " & cereal.LimitDesc})
    End Sub

End Class
