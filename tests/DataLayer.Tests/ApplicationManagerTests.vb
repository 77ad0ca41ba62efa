' Drives the login and user-profile code of ApplicationManager and SecurityManager, with the
' StandInServer used as the local database. One server instance serves all the tests in the class,
' and each test adds users under ids of its own through AddUser. Every such user's password is
' Secret123, encrypted by ApplicationManager.Encrypt. The tests then log in with
' LoginAutomatically and check the result type, the current user or staff member that the last
' login set, or the profile read back from the database.
Imports WIC.Shared.Security

''' <summary>The login of WicSessionManager, offline against the clinic's local database.</summary>
Public Class ApplicationManagerTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    Private Sub AddUser(userId As String, inactiveDate As Date, Optional passwordSetDaysAgo As Integer = 0)
        Dim password As String = New ApplicationManager().Encrypt("Secret123")
        ' Both kinds of row carry ACTIVE 'N', and the tests tell active from inactive users only
        ' by INACTIVEDATE. Dates go in as MM/dd/yyyy text, and PASSWORDSETDATE is today minus
        ' passwordSetDaysAgo.
        mServer.NewHelper().ExecuteNonQuery(String.Format("INSERT INTO USERPROFILE (USERID, PASSWORD, FIRSTNAME, LASTNAME, ACTIVE, INACTIVEDATE, PASSWORDSETDATE) VALUES ('{0}', '{1}', 'Ann', 'Lee', 'N', '{2:MM/dd/yyyy}', '{3:MM/dd/yyyy}')", userId, password, inactiveDate, Today.AddDays(-passwordSetDaysAgo)))
    End Sub

    <Fact>
    Public Sub ALoginChecksTheAccountIsActiveThenTheCaseSensitivePassword()
        AddUser("clerk1", Today.AddYears(1))
        AddUser("clerk2", Today.AddDays(-1))

        Assert.Equal(LoginResultType.Success, ApplicationManager.LoginAutomatically("clerk1", "Secret123").ResultType)
        ' A successful login sets the current user that a new AuthenticationManager reports.
        Assert.Equal("clerk1", New AuthenticationManager().CurrentUser.UserId)
        ' Only the case of the first letter differs from Secret123, and the login refuses it.
        Assert.Equal(LoginResultType.InvalidPassword, ApplicationManager.LoginAutomatically("clerk1", "secret123").ResultType)
        ' clerk2's inactive date was yesterday; the inactive account is reported even with a wrong
        ' password.
        Assert.Equal(LoginResultType.InactiveUserID, ApplicationManager.LoginAutomatically("clerk2", "wrong").ResultType)
    End Sub

    <Fact>
    Public Sub APasswordMustBeChangedTheGivenNumberOfDaysAfterItWasSet()
        AddUser("clerk3", Today.AddYears(1), passwordSetDaysAgo:=10)
        ApplicationManager.LoginAutomatically("clerk3", "Secret123")

        ' The password was set 10 days ago with a 90-day limit, so 90 - 10 = 80 days are left.
        Assert.Equal(80, New ApplicationManager().DaysUntilUserMustChangePassword("clerk3", 90))
    End Sub

    <Fact>
    Public Sub TheLockOutAfterTheLastFailedAttemptLastsTheSettingsMinutes()
        AddUser("clerk4", Today.AddYears(1))
        Dim security As New WIC.Security.SecurityManager
        ' What the session manager saves when the failed attempts reach LockoutAfterAttempts.
        Dim profile As WIC.Security.UserProfile = security.GetUserProfile("clerk4")
        profile.IsLockedOut = True
        profile.SetLockedOutDtTm = True
        Call New ApplicationManager().SaveUserProfile(profile)

        profile = security.GetUserProfile("clerk4")
        Assert.True(profile.IsLockedOut)
        ' Right after the save, 15 minutes are left; once the stored lock time is moved 16 minutes
        ' back, the profile no longer reads as locked.
        Assert.Equal(15, profile.LockedOutMinutesLeft)

        mServer.NewHelper().ExecuteNonQuery("UPDATE USERPROFILE SET LOCKEDOUTDTTM = '" & Now.AddMinutes(-16).ToString("MM/dd/yyyy HH:mm:ss") & "' WHERE USERID = 'clerk4'")
        Assert.False(security.GetUserProfile("clerk4").IsLockedOut)
        ' A second read gives the same unlocked result as the first.
        Assert.False(security.GetUserProfile("clerk4").IsLockedOut)
    End Sub

    <Fact>
    Public Sub AChangedPasswordIsSavedAndTheOldOneKeptInTheHistory()
        AddUser("clerk5", Today.AddYears(1))
        Dim security As New WIC.Security.SecurityManager
        ' What PasswordChanger hands to the security agent, offline.
        Dim profile As WIC.Security.UserProfile = security.GetUserProfile("clerk5")
        ' The current encrypted password goes into OldPassword, and the assertion at the end finds
        ' it in PASSWORDHISTORY.
        profile.OldPassword = profile.Password
        profile.Password = New ApplicationManager().Encrypt("Changed456")
        profile.PwdChangeNextLogin = False
        security.SaveUserPassword(profile)

        Assert.Equal(LoginResultType.Success, ApplicationManager.LoginAutomatically("clerk5", "Changed456").ResultType)
        ' The history holds the encryption of the first password, Secret123.
        Assert.Equal(New ApplicationManager().Encrypt("Secret123"), mServer.NewHelper().ExecuteScalar("SELECT PASSWORD FROM PASSWORDHISTORY WHERE USERID = 'clerk5'"))
    End Sub

    <Fact>
    Public Sub EachUserGetsTheRolesHeldAtThePickedLocation()
        ' clerk6 at location 12 and then clerk61 at location 2: the same characters once run together.
        AddUser("clerk6", Today.AddYears(1))
        AddUser("clerk61", Today.AddYears(1))
        ' Location 12 gets agency 060 and service site 061, the pair clerk6 picks below.
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO LOCATION (LocationID, ServiceSiteID, AgencyID) VALUES (12, '061', '060')")
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO Role (RoleID, RoleName, DESCRIPTION) VALUES (6, 'Front Desk', 'Schedules appointments')")
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO USERLOCATIONROLE (LOCATIONID, ROLEID, USERID) VALUES (12, 1, 'clerk6')")
        mServer.NewHelper().ExecuteNonQuery("INSERT INTO USERLOCATIONROLE (LOCATIONID, ROLEID, USERID) VALUES (2, 6, 'clerk61')")

        ApplicationManager.LoginAutomatically("clerk6", "Secret123")
        Call New ApplicationManager().GetUserPermissions("060", "061")
        Assert.Equal(1, ApplicationManager.CurrentStaffMember.Roles(0).RoleId)
        ApplicationManager.LoginAutomatically("clerk61", "Secret123")
        ' Agency 010 and site 011 are not inserted here; the assertion expects them to lead to
        ' location 2, which gives clerk61 only role 6.
        Call New ApplicationManager().GetUserPermissions("010", "011")

        Assert.Equal(6, ApplicationManager.CurrentStaffMember.Roles.Cast(Of WIC.Security.Role)().Single().RoleId)
    End Sub

End Class
