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

    ''' <summary>An activity edited by another staff member carries the editor and the time of the edit as its modify stamps.</summary>
    <Fact>
    Public Sub AnEditedActivityIsStampedWithItsEditorAndTime()
        Dim saved = New VendorServicesAgent().SaveFollowupActivity(NewActivity(FollowupActivitiesTypeEnum.LetterSent, Date.Today))
        saved.Description = "Second letter"
        Dim before = Threading.Thread.CurrentPrincipal
        Threading.Thread.CurrentPrincipal = New Security.Principal.GenericPrincipal(New Security.Principal.GenericIdentity("clinic2"), Nothing)
        Try
            Call New VendorServicesAgent().SaveFollowupActivity(saved)
        Finally
            Threading.Thread.CurrentPrincipal = before
        End Try

        Dim row = mServer.NewHelper().ExecuteDataSet("SELECT MODIFYUSERID, MODIFYDTTM, CREATEDTTM FROM FOLLOWUPACTIVITY WHERE FOLLOWUPACTIVITYID = " & saved.FollowUpActivityId).Tables(0).Rows(0)
        Assert.Equal("CLINIC2", row("MODIFYUSERID"))
        Assert.True(CDate(row("MODIFYDTTM")) > CDate(row("CREATEDTTM")))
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
