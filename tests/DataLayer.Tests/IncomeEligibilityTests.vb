Imports WIC.Participant

''' <summary>The income limits the income calculator compares a household's income with.</summary>
Public Class IncomeEligibilityTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub TheLimitIsThatOfTheHouseholdSizeInTheFiscalYearAndThereIsNoneForAnotherSize()
        Dim helper = mServer.NewHelper()
        For Each row In {New Object() {"2024", 2, 3630}, New Object() {"2024", 3, 4570}, New Object() {"2023", 2, 3400}}
            helper.ExecuteNonQuery(String.Format("INSERT INTO INCOMEELIGIBILITYAMOUNT (FISCALYEAR, HOUSEHOLDSIZE, ANNUALAMOUNT, MONTHLYAMOUNT, WEEKLYAMOUNT) VALUES ('{0}', {1}, {2}, {2}, {2})", row))
        Next

        Dim limits = New ParticipantManager().GetIncomeEligibilityAmounts("2024")

        Assert.Equal(3630D, limits.GetIncomeEligibilityAmount(2).MonthlyAmount)
        Assert.Equal(4570D, limits.GetIncomeEligibilityAmount(3).MonthlyAmount)
        Assert.Null(limits.GetIncomeEligibilityAmount(5))
    End Sub

End Class
