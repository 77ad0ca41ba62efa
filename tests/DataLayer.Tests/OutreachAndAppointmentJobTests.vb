Imports WIC.NonWicApp
Imports WIC.ServiceAgents

''' <summary>
''' N1 Outreach women (019 frmNonWicWomanList / frmNonWicWoman through the non-WIC agent): adding a woman with her
''' infant, the list's search by name, and deleting a woman, refused once she has been issued breastfeeding items.
''' </summary>
Public Class OutreachWomanJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>As frmNonWicWoman and frmNonWicInfant fill them in (upper case as typed) and AddNonWicWoman saves them.</summary>
    Private Shared Function SaveWoman(lastName As String, firstName As String, infantFirstName As String) As Integer
        ' InstantiateMembers is called before anything on info.Woman or info.Infants is set, and
        ' both saves in this file keep that order.
        Dim info As New NonWicWomanInfantInfo
        info.InstantiateMembers()
        info.Woman.LastName = lastName : info.Woman.FirstName = firstName : info.Woman.MiddleInitial = ""
        info.Woman.Address = "5 ELM STREET" : info.Woman.City = "CAPITAL CITY" : info.Woman.State = "ZZ" : info.Woman.ZipCode = "99002" : info.Woman.Telephone = "5550199"
        Dim infant As New NonWicInfant
        ' The infant shares the woman's last name and is dated two months back from today.
        infant.LastName = lastName : infant.FirstName = infantFirstName : infant.MiddleInitial = "" : infant.DateOfBirth = Today.AddMonths(-2)
        info.Infants.Add(infant)
        ' The id comes from the object the agent returns, not from info.
        Return Instance.NonWicServicesAgent().SaveNonWicWomanInfantInfo(info).NonWicWomanId
    End Function

    Private Shared Function FoundByName(firstName As String, lastName As String) As IEnumerable(Of Integer)
        ' Only the first and last names are given, and the other six filters are blank. The ids
        ' are sorted so that Assert.Equal compares them in the same order however the agent
        ' returns them.
        Return Instance.NonWicServicesAgent().GetNonWicWomen(firstName, lastName, "", "", "", "", "", "").Cast(Of NonWicWomanInfantListItem)().Select(Function(w) w.NonWicWomanId).OrderBy(Function(i) i)
    End Function

    <Fact>
    Public Sub ASavedWomanIsFoundByTheStartOfHerNameAndOneIssuedItemsCannotBeDeleted()
        Dim anna = SaveWoman("GARCIA", "ANNA", "SOFIA")
        Dim rosa = SaveWoman("MORENO", "ROSA", "LUIS")

        ' The name filters match by start of name: "AN" and "GAR" fit ANNA GARCIA, but ROSA MORENO
        ' fits neither.
        Assert.Equal({anna}, FoundByName("AN", "GAR"))
        Assert.Equal({rosa}, FoundByName("", "MOR"))

        ' A breast pump issued to Anna (as frmIssuance saves it: a customer for her, an issued row for the customer).
        Exec("INSERT INTO CUSTOMER (CUSTOMERID, TYPE, NONWICWOMANID, CREATEUSERID, CREATEDTTM) VALUES (1, 'B', {0}, 'setup', '2026-01-05')", anna)
        ' CUSTOMERID 1 ties this issued row to the customer row above, which carries anna's id
        ' through {0}.
        Exec("INSERT INTO INVENTORYISSUED (INVENTORYISSUEDID, INVENTORYID, INVENTORYITEMID, CUSTOMERID, ISSUEDDATE, QUANTITY, CREATEUSERID, CREATEDTTM) VALUES (1, 100, 500, 1, '2026-01-05', 1, 'setup', '2026-01-05')")

        ' Anna has an issued item, so her delete throws, while Rosa has none and is deleted.
        Assert.Throws(Of CannotDeleteNonWicWomanException)(Sub() Instance.NonWicServicesAgent().DeleteNonWicWoman(anna))
        Instance.NonWicServicesAgent().DeleteNonWicWoman(rosa)
        ' With both name filters blank, only anna is expected back, so Rosa's delete took effect
        ' and Anna's failed delete left her in place.
        Assert.Equal({anna}, FoundByName("", ""))
    End Sub

End Class

''' <summary>
''' P4 Appointments (005 frmAppointmentScheduling / frmConfirmAppointment: SaveAppointment; frmMarkApptKept:
''' MarkApptKept; frmMissedAppointments: GetMissedAppointments by clinic, dates and WIC category).
''' </summary>
Public Class MissedAppointmentJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub APastAppointmentNotKeptIsMissedUntilMarkedKept()
        AddHousehold("10000001")
        AddMember("20000001", "10000001", "Cody", Today.AddYears(-2), "C")
        Dim calendar = Instance.CalendarServicesAgent()
        Dim appointment As New WIC.Calendar.Appointment
        ' The appointment is for member 20000001 and is three days in the past, at 1000, lasting
        ' 30 minutes.
        appointment.AgencyId = "010" : appointment.ClinicId = "011" : appointment.AppointmentTypeId = 1 : appointment.ResourceId = 1 : appointment.ResourceColumn = 1
        appointment.ApptDate = Today.AddDays(-3) : appointment.AppointmentTime = "1000" : appointment.Duration = 30
        appointment.HouseholdId = "10000001" : appointment.StateWicId = "20000001"
        Dim appointmentId = calendar.SaveAppointment(appointment).AppointmentId
        ' It is a lambda, so each call runs the query again. The range today-7 to today covers the
        ' date three days back, and "C" is the category the member was added with.
        Dim missed = Function() calendar.GetMissedAppointments("010", "011", Today.AddDays(-7), Today, "C", True, True).Cast(Of WIC.Calendar.AppointmentListItem)().Select(Function(a) a.AppointmentId)

        Assert.Equal({appointmentId}, missed())
        ' Once the appointment is kept, the same query that found it must come back empty.
        calendar.MarkApptKept(appointmentId, False)
        Assert.Empty(missed())
    End Sub

    ''' <summary>The missed-appointment letter (frmGenerateAppointmentNotice) prints each member's name and mailing address.</summary>
    <Fact>
    Public Sub TheMissedAppointmentLetterFindsEachMembersNameAndMailingAddress()
        AddHousehold("10000002")
        AddMember("20000002", "10000002", "Dana", Today.AddYears(-3), "C")
        ' Splitting "|20000002|" on "|" gives three ids: "", "20000002" and "". Single() still
        ' expects exactly one address back.
        Dim found = Instance.ParticipantServicesAgent().GetMemberAddress("|20000002|".Split("|"c)).Cast(Of WIC.Participant.MemberAddressInfoListItem)().Single()
        Assert.Equal({"Dana", "Lee", "5 Elm Street", "Capital City"}, {found.FirstName, found.LastName, found.MailAddress, found.MailCity})
    End Sub

End Class

''' <summary>N1 as NonWicWomanList runs it, online: the woman and her infant go through the web services stand-in.</summary>
Public Class OutreachWomanOnlineJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Public Sub New(services As WebServicesStandIn)
        services.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub AWomanSavedOnlineComesBackWithHerIdAndInfantAndIsFoundByNameAndByHerInfantsBirthDate()
        Dim info As New NonWicWomanInfantInfo
        info.InstantiateMembers()
        info.Woman.LastName = "LOPEZ" : info.Woman.FirstName = "ANA" : info.Woman.MiddleInitial = ""
        info.Woman.Address = "7 OAK LANE" : info.Woman.City = "CAPITAL CITY" : info.Woman.State = "ZZ" : info.Woman.ZipCode = "99002" : info.Woman.Telephone = "5550123"
        Dim infant As New NonWicInfant
        infant.LastName = "LOPEZ" : infant.FirstName = "MIA" : infant.MiddleInitial = "" : infant.DateOfBirth = Today.AddMonths(-1)
        info.Infants.Add(infant)

        Dim saved = Instance.NonWicServicesAgent().SaveNonWicWomanInfantInfo(info)

        ' A nonzero id shows that the service assigned one on save.
        Assert.NotEqual(0, saved.NonWicWomanId)
        Dim found = Instance.NonWicServicesAgent().GetNonWicWomen("ANA", "LOP", "", "", "", "", "", "").Cast(Of NonWicWomanInfantListItem)().Single()
        Assert.Equal({saved.NonWicWomanId.ToString(), "MIA"}, {found.NonWicWomanId.ToString(), found.InfantFirstName})
        ' This overload searches by birth date and gets the same date the infant was given above.
        Dim byBirth = Instance.NonWicServicesAgent().GetNonWicWomen(Today.AddMonths(-1)).Cast(Of NonWicWomanInfantListItem)().Single()
        Assert.Equal(saved.NonWicWomanId, byBirth.NonWicWomanId)
    End Sub

End Class
