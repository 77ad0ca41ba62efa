Imports WIC.Windows.FoodInstruments

''' <summary>F1 Food Prescription > Edit Food Item (009 frmFoodPrescriptionEditItem), offline at the Central Clinic.</summary>
Public Class EditFoodItemReasonsJobTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    ''' <summary>
    ''' F1: a pregnant woman's milk goes above her package's 4 gallons only by a special prescription, which the
    ''' window asks for; the reasons given for it are listed in the window's reasons list.
    ''' </summary>
    <Fact>
    Public Sub AWomansMilkTakesASpecialPrescriptionWhoseReasonsAreListed()
        Dim input As New CalculatorInputData(WIC.Common.Enums.WicStatusCode.Pregnant, Today.AddYears(-30), Today, "4", False, False)
        input.LoadFoodLimits()
        Dim calculator As New FoodItemCalculator2(input, 101, 0, False)
        Assert.Equal(4D, calculator.MaxQty)
        Assert.True(calculator.MaxRX > calculator.MaxQty)
        Dim special As New WIC.FoodInstruments.SpecialRXInfo() With {.StartDate = Today, .EndDate = Today.AddMonths(3), .ReasonCodes = New WIC.FoodInstruments.FoodPrescriptionItemReasons()}
        For Each code In {"1", "2"}
            special.ReasonCodes.Add(New WIC.FoodInstruments.FoodPrescriptionItemReason() With {.ReasonCode = code})
        Next

        Using window As New frmFoodPrescriptionEditItem(calculator, New WIC.FoodInstruments.FoodInfo().GetFoodItem(101), Nothing, calculator.MaxRX, special, Today, Today.AddMonths(6), Nothing)
            window.Show()
            System.Windows.Forms.Application.DoEvents()
            Assert.Equal(calculator.MaxRX, window.Qty)
            Dim list = CType(window.Controls.Find("lstReason", True)(0), System.Windows.Forms.ListBox)
            Assert.Equal({"Medical diagnosis", "Food allergy"}, list.Items.Cast(Of Object)().Select(Function(item) list.GetItemText(item)).ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' F1 Food Prescription > Estimated Distribution (009 frmEstimatedDistribution): a time frame that starts and ends on
    ''' the same day is one month, so a prescription of 4 is given once.
    ''' </summary>
    <Fact>
    Public Sub ATimeFrameOfOneDayIsDistributedAsOneMonth()
        Dim distributor As New FoodItemDistributor(Today, Today)
        distributor.DetermineDistribution(4, WIC.Common.Enums.FoodItemDistribution.RoundFl, 1)
        Assert.Equal({4D}, distributor.Quantities.Values.ToArray())
    End Sub

End Class
