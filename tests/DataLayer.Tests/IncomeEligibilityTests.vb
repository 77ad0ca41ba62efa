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

    ''' <summary>062 modParticipant: a new member with no screening of her own, her adjunctive items copied from the household.</summary>
    <Fact>
    Public Sub AMemberWithNoScreeningWhoseAdjunctiveItemsWereCopiedIsAdjunctivelyEligible()
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO IncomeContactAdjunctiveItem (STATEWICID, SCREENDATE, ADJUNCTIVEID, PROOFCODE, INDIVIDUALONLY) VALUES ('30000002', '2026-02-10', 1, '1', 'N')")
        Dim participant As New Participant()
        participant.StateWicId = "30000002"

        Assert.True(WIC.Windows.Participant.modParticipant.IsAdjunctivelyEligible(participant))
    End Sub

    <Fact>
    Public Sub AScreeningCopiedFromACopyKeepsTheFirstScreenDate()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO MEMBER (STATEWICID, HOUSEHOLDID, WICSTATUS, LASTNAME, FIRSTNAME) VALUES ('30000001', '40000001', 'C', 'Lee', 'Ann')")
        helper.ExecuteNonQuery("INSERT INTO INCOMECONTACT (STATEWICID, SCREENDATE, HOUSEHOLDSIZE, ORIGINALSCREENDATE) VALUES ('30000001', '2026-02-10', 2, '2026-01-05')")
        Dim copy As New IncomeContact()
        copy.StateWicId = "30000001"
        copy.ScreenDate = #3/12/2026#
        copy.OriginalScreenDate = #2/10/2026#
        copy.HouseholdSize = 2

        Call New ParticipantManager().SaveIncomeContact(copy, False)

        Assert.Equal(#1/5/2026#, CDate(helper.ExecuteScalar("SELECT ORIGINALSCREENDATE FROM INCOMECONTACT WHERE STATEWICID = '30000001' AND SCREENDATE = '2026-03-12'")))
    End Sub

    ''' <summary>Copy (062 frmIncomeCalculator) drops an inactive fixed programme by the id it collected as
    ''' AdjunctiveEligibilty's member as text.</summary>
    <Fact>
    Public Sub CopyDropsAnInactiveFixedProgrammeByItsCollectedId()
        Dim contact As New AdjunctiveEligibilityContact(New dsAdjEligibilityContact)
        contact.AddAdjunctiveEligibilityContactRow("30000001", #2/10/2026#, 1, "1", "N", "clinic1")

        contact.DeleteAdjunctiveEligibilityContactRow("30000001", "2/10/2026", WIC.Windows.Participant.AdjunctiveEligibilty.FoodStamps.ToString())

        Assert.Equal(0, contact.DataSet.INCOMECONTACTADJUNCTIVEITEM.Rows.Count)
    End Sub

    ''' <summary>062 ctlIncomeHistory asks for each member's adjunctive items by her State WIC ID.</summary>
    <Fact>
    Public Sub AMembersAdjunctiveItemsAreReadByHerWicIdThatIsNotTheHouseholds()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO MEMBER (STATEWICID, HOUSEHOLDID, WICSTATUS, LASTNAME, FIRSTNAME) VALUES ('30000003', '40000003', 'C', 'Lee', 'Mia')")
        helper.ExecuteNonQuery("INSERT INTO IncomeContactAdjunctiveItem (STATEWICID, SCREENDATE, ADJUNCTIVEID, PROOFCODE, INDIVIDUALONLY) VALUES ('30000003', '2026-02-10', 1, '1', 'N')")

        ' The programs run with the US regional settings (start.sh), as the manager reads an empty date.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim items = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetAdjEligContactByHouseholdId("30000003", Nothing)
        Threading.Thread.CurrentThread.CurrentCulture = culture

        Assert.Equal("30000003", Assert.Single(items.INCOMECONTACTADJUNCTIVEITEM).STATEWICID)
    End Sub

    ''' <summary>Add Income Line Item (062 frmAddIncomeLineItem) with income viewed per month (INCOMEVIEWFREQ 12):
    ''' semi-monthly pay counts 2 periods a month (it took biweekly's 2.15).</summary>
    <Fact>
    Public Sub ASemiMonthlyIncomeViewedPerMonthCountsTwoPeriods()
        Using form As New WIC.Windows.Participant.frmAddIncomeLineItem()
            form.IncomeItem = New IncomeItem()
            form.Show()
            DirectCast(form.Controls.Find("radsemimonthly", True).Single(), System.Windows.Forms.RadioButton).PerformClick()

            Assert.Equal(2D, CDec(form.Controls.Find("txtNumberOfPeriods", True).Single().Text))
        End Using
    End Sub

End Class
