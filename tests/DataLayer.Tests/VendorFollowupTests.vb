Imports WIC.ServiceAgents
Imports WIC.Vendor

''' <summary>
''' The follow-up date rule of a vendor's events and follow-up activities (059 VendorManager.SaveFollowupActivity):
''' when ACTIONDATES gives the activity's type a number of days, the action date becomes today plus those days;
''' a type without a row keeps the date it was given. Saved offline, as the vendor windows do, through the agent.
''' </summary>
Public Class VendorFollowupTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub FollowupActionDateIsTodayPlusTheDaysOfItsType()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("DELETE FROM ACTIONDATES WHERE EVENTFOLLOWUPID IN (51, 12)")
        helper.ExecuteNonQuery("INSERT INTO ACTIONDATES (EVENTFOLLOWUPID, DAYS) VALUES (51, 30)")
        Dim given As New Date(2020, 3, 2)

        Dim call30 = New VendorServicesAgent().SaveFollowupActivity(NewActivity(FollowupActivitiesTypeEnum.TelephoneCall, given))
        Dim noRow = New VendorServicesAgent().SaveFollowupActivity(NewActivity(FollowupActivitiesTypeEnum.LetterSent, given))

        Assert.Equal(Date.Today.AddDays(30), call30.ActionDate)
        Assert.Equal(Date.Today.AddDays(30), CDate(helper.ExecuteScalar("SELECT ACTIONDATE FROM FOLLOWUPACTIVITY WHERE FOLLOWUPACTIVITYID = " & call30.FollowUpActivityId)))
        Assert.Equal(given, noRow.ActionDate)
    End Sub

    Private Shared Function NewActivity(ByVal type As FollowupActivitiesTypeEnum, ByVal actionDate As Date) As FollowupActivity
        Dim fa As New FollowupActivity
        fa.VendorId = "V00001"
        fa.Type = type
        fa.StartDate = New Date(2020, 2, 1)
        fa.ActionDate = actionDate
        Return fa
    End Function

End Class
