' Drives the participant agent against a server fixture shared by the whole class. Each test seeds
' MEMBER rows with SQL, then checks what the agent's searches, saves, on-site toggles, group
' crediting, lock handling and certification lookups return. The constructor signs in a staff
' member at agency 010, clinic 011 before every test, and AddMember writes rows at that same
' agency and clinic. WicIds reduces a result list to sorted IDs, so assertions don't depend on the
' order the agent returns. Each test uses its own range of IDs, so rows left in the shared
' database by other tests stay out of its assertions.
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Shared.Security

''' <summary>
''' Jobs of the Participant List (030) done offline through the participant agent as its windows call it: registering
''' an applicant (frmPrescreenApplicant: SearchForDuplicates, SaveApplicant), finding participants (SearchClinic) and
''' the on-site list (frmParticipantOnSite / frmOnSiteGroup: ToggleOnSite, GetOnSiteList).
''' </summary>
Public Class ParticipantListJobTests
    Implements IClassFixture(Of StandInServer)

    ''' <summary>
    ''' The fixture instance xUnit gives every test of this class; its database is shared across
    ''' those tests.
    ''' </summary>
    Private ReadOnly mServer As StandInServer

    ''' <summary>
    ''' Runs before each test, because xUnit builds a new instance of the class for every test, so
    ''' the sign-in and staff member are set again each time on the shared ApplicationManager.
    ''' </summary>
    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
        ' Signed in at agency 010, clinic 011.
        ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        ' Built to match the agency and clinic that AddMember writes into, so the seeded members
        ' sit at the signed-in staff member's location.
        Dim clinic As New WIC.Security.Location
        clinic.AgencyId = "010"
        clinic.ClinicId = "011"
        ApplicationManager.CurrentStaffMember = WIC.Security.StaffMemberFactory.Create(New AuthenticationManager().CurrentUser, New WIC.Security.Roles, clinic)
    End Sub

    ''' <summary>
    ''' dateOfBirth is passed as MM/dd/yyyy text and goes into the statement as a quoted literal;
    ''' every row is female and lands at agency 010, clinic 011.
    ''' </summary>
    Private Sub AddMember(wicId As String, householdId As String, lastName As String, firstName As String, dateOfBirth As String, wicStatus As String)
        mServer.NewHelper().ExecuteNonQuery(String.Format("INSERT INTO MEMBER (STATEWICID, HOUSEHOLDID, AGENCYID, SERVICESITEID, LASTNAME, FIRSTNAME, DATEOFBIRTH, GENDER, WICSTATUS) VALUES ('{0}', '{1}', '010', '011', '{2}', '{3}', '{4}', 'F', '{5}')", wicId, householdId, lastName, firstName, dateOfBirth, wicStatus))
    End Sub

    ''' <summary>
    ''' Turns a result list into its StateWicIds in sorted order, so sets of IDs can be compared
    ''' whatever order the agent returns; items 90000002 and 90000001 give {90000001, 90000002}.
    ''' </summary>
    Private Shared Function WicIds(items As ParticipantListItems) As String()
        Return items.Cast(Of ParticipantListItem)().Select(Function(i) i.StateWicId).OrderBy(Function(s) s).ToArray()
    End Function

    ''' <summary>
    ''' Walks prescreening as the window does: a duplicate check first, then the save, then the same
    ''' applicant found by name, by household and as a duplicate.
    ''' </summary>
    <Fact>
    Public Sub AnApplicantSavedAtPrescreeningIsFoundByNameByHouseholdAndAsADuplicate()
        ' Another Maria Lopez (born a year earlier) and a Lopez of another name, in other households of the clinic.
        AddMember("90000001", "90000001", "Lopez", "Maria", "05/01/2023", "C")
        ' Shares only the last name, so a search on both names must leave this member out.
        AddMember("90000002", "90000002", "Lopez", "Rosa", "03/15/2024", "I")
        ' A birth date three months back, unlike the seeded namesake's fixed one, so the first
        ' duplicate check finds nothing although a member of the same name exists.
        Dim dob As Date = Today.AddMonths(-3)
        Dim household As New Household()
        household.Address = "5 Elm Street" : household.CountyCode = "001" : household.LocalMunicipalityCode = "01" : household.LegalMunicipalityCode = "01"
        household.State = "ZZ" : household.Zip = "99002" : household.MailAddress = "5 Elm Street" : household.MailCity = "Capital City" : household.MailState = "ZZ" : household.MailZip = "99002"
        household.AuthRepLastName = "Lopez" : household.AuthRepFirstName = "Ana"
        household.LearnedOfWicCode = "1" : household.Telephone1 = "5555550123" : household.Language1Code = "E"
        Dim member As New Member()
        member.LastName = "Lopez" : member.FirstName = "Maria" : member.DateOfBirth = dob : member.GenderCode = "F" : member.WicStatusCode = "I"
        member.AgencyId = "010" : member.ClinicId = "011" : member.UserProfileId = "clinic1" : member.ApplicationDate = Now
        member.ResidencyProofCode = "X" : member.IdentificationProofCode = "X" : member.IssuanceFrequencyCode = "T"
        ' A Date left at Nothing is Date.MinValue; it is passed for each of the dates
        ' SaveApplicant takes that this test does not set.
        Dim noDate As Date = Nothing
        Dim agent = Instance.ParticipantServicesAgent()

        ' Before the save nothing matches, since the seeded namesake has another birth date.
        Assert.Empty(agent.SearchForDuplicates("Lopez", "Maria", dob))
        ' The returned member is kept because the IDs asserted next are read from it.
        member = agent.SaveApplicant(member, household, Nothing, noDate, noDate, noDate, 0)

        Assert.False(String.IsNullOrEmpty(member.StateWicId))
        Assert.False(String.IsNullOrEmpty(member.HouseholdId))
        ' The name search returns both namesakes in the clinic whatever their birth dates, but not
        ' the member with another first name; the expected array is sorted the way WicIds sorts.
        Assert.Equal({"90000001", member.StateWicId}.OrderBy(Function(s) s), WicIds(agent.SearchClinic("010", "011", "", "", "Lopez", "Maria", "", "", "", "", "", "", "")))
        ' Searching by the new household ID alone finds only the applicant, since each seeded
        ' member has a household of its own.
        Assert.Equal({member.StateWicId}, WicIds(agent.SearchClinic("010", "011", "", member.HouseholdId, "", "", "", "", "", "", "", "", "")))
        ' The same duplicate check that found nothing now finds the saved applicant.
        Assert.Equal({member.StateWicId}, WicIds(agent.SearchForDuplicates("Lopez", "Maria", dob)))
    End Sub

    ''' <summary>An applicant's household written by Household.Insert (055 ParticipantManager.InsertApplicant), whose
    ''' procedure takes the values as parameters: the apostrophes typed are stored and kept as typed.</summary>
    <Fact>
    Public Sub AnInsertedHouseholdKeepsTheApostrophesTyped()
        ' Household.Insert is called directly with a helper on the fixture's database, not through
        ' the agent.
        Dim household As New Household()
        household.Address = "5 O'Brien Street" : household.MailCity = "D'Iberville" : household.CreateUserId = "clinic1"
        Dim helper As DRALENIA.BPDS.DataAccess.DBHelper = mServer.NewHelper()

        household.Insert(helper)

        Assert.Equal("5 O'Brien Street", household.Address)
        ' Read back through a fresh helper, straight from HOUSEHOLD, by the ID the insert
        ' assigned.
        Dim row As DataRow = mServer.NewHelper().ExecuteDataSet("SELECT ADDRESS, MAILCITY FROM HOUSEHOLD WHERE HOUSEHOLDID = '" & household.HouseholdId & "'").Tables(0).Rows(0)
        Assert.Equal({"5 O'Brien Street", "D'Iberville"}, {CStr(row(0)), CStr(row(1))})
    End Sub

    <Fact>
    Public Sub MarkedOnSiteAllMembersAreListedTheOldestOnlyPerHouseholdAndAMemberMarkedOffLeaves()
        ' Both members share household 80000001, one an infant and one an adult, so the
        ' one-per-household listing must choose between them.
        AddMember("80000001", "80000001", "Reyes", "Lia", Today.AddMonths(-3).ToString("MM/dd/yyyy"), "I")
        AddMember("80000002", "80000001", "Reyes", "Eva", "06/01/1995", "N")
        Dim agent = Instance.ParticipantServicesAgent()
        ' As frmParticipantOnSite sends it: the arrival time, and the staff member's location as "agency-clinic".
        agent.ToggleOnSite("80000001", Now.ToString("MMddyyyyHHmmss"), "010-011")
        agent.ToggleOnSite("80000002", Now.ToString("MMddyyyyHHmmss"), "010-011")

        ' With True, every on-site member is listed: both IDs, sorted before comparing.
        Assert.Equal({"80000001", "80000002"}, agent.GetOnSiteList("010-011", "", True).Cast(Of OnSiteListItem)().Select(Function(i) i.StateWicId).OrderBy(Function(s) s))
        ' With False, one row per household is listed, and the test expects the older member,
        ' 80000002.
        Assert.Equal({"80000002"}, agent.GetOnSiteList("010-011", "", False).Cast(Of OnSiteListItem)().Select(Function(i) i.StateWicId))

        ' Unchecked, as frmOnSiteGroup sends it: the smallest date.
        agent.ToggleOnSite("80000001", New DateTime().ToString("MMddyyyyHHmmss"), "010-011")

        ' Toggling 80000001 with the smallest date takes it off the list, while 80000002 stays.
        Assert.Equal({"80000002"}, agent.GetOnSiteList("010-011", "", True).Cast(Of OnSiteListItem)().Select(Function(i) i.StateWicId))
    End Sub

    <Fact>
    Public Sub AGroupClassIsCreditedWithItsTopicsToACertifiedMemberOnSiteAndNotToOneWithoutCertification()
        ' P5 Work with On-site Group (frmOnSiteGroup) at the North Clinic: the listed members included, two topics chosen.
        AddMember("80000011", "80000011", "Soto", "Ana", "06/01/1995", "P")
        ' Left without VALIDCERTIFICATION, so the crediting must refuse this member.
        AddMember("80000012", "80000012", "Soto", "Bea", "06/01/1996", "N")
        ' The certification flag is set after the insert because AddMember writes no such column.
        mServer.NewHelper().ExecuteNonQuery("UPDATE MEMBER SET VALIDCERTIFICATION = 'Y' WHERE STATEWICID = '80000011'")
        Dim agent = Instance.ParticipantServicesAgent()
        ' Both are placed on site at 010-012, a location no other test in the class uses, so the
        ' list read below holds just these two.
        agent.ToggleOnSite("80000011", Now.ToString("MMddyyyyHHmmss"), "010-012")
        agent.ToggleOnSite("80000012", Now.ToString("MMddyyyyHHmmss"), "010-012")
        ' False gives one row per household; the two members are in different households, so both
        ' come back.
        Dim onSite = agent.GetOnSiteList("010-012", "", False)
        ' The user recorded with the crediting is set on each listed item before the list is
        ' passed in.
        For Each item As OnSiteListItem In onSite
            item.ModifyUserID = "clinic1"
        Next

        ' The chosen topics as the window sends them, 3 and 4 with a trailing 0; the rows asserted
        ' below show only 3 and 4 are written.
        Dim log = agent.CreditGroupClass(onSite, {3, 4, 0})

        ' One log line per member, sorted so the order of crediting does not matter.
        Assert.Equal({"Group class for 80000011 credited successfully", "Group class for 80000012 not credited since the Member does not have a Valid Certification"}, log.Cast(Of WIC.Common.LogItem)().Select(Function(l) l.EventText).OrderBy(Function(t) t))
        ' Joins each topic item to its contact on member and date, so the method and type stored
        ' with the contact can be read.
        Dim topics As DataTable = mServer.NewHelper().ExecuteDataSet("SELECT i.TOPICCD, c.CONTACTMETHOD, c.CONTACTTYPE FROM EDUCATIONCONTACTITEM i JOIN EDUCATIONCONTACT c ON c.STATEWICID = i.STATEWICID AND c.CONTACTDATE = i.CONTACTDATE WHERE i.STATEWICID = '80000011' ORDER BY i.TOPICCD").Tables(0)
        ' Each topic reads as topic:method:type; both topics carry the same method and type, 2 and
        ' 2.
        Assert.Equal({"3:2:2", "4:2:2"}, topics.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString() & ":" & CStr(r(1)) & ":" & CStr(r(2))))
    End Sub

    <Fact>
    Public Sub UnlockLockedHouseholdListsTheAgencysOpenLocksAndUnlocksOne()
        ' What frmUnlockLockedHousehold (X3) shows and does: the open household locks of the agency, one unlocked.
        AddMember("90000071", "90000071", "Ngata", "Aroha", "02/01/2024", "C")
        AddMember("90000072", "90000072", "Ngata", "Mere", "02/01/2024", "C")
        Dim manager As New ParticipantManager()
        ' Both households are locked through the manager by the same user and workstation.
        manager.CreateHouseholdLock("90000071", "90000071", "clinic1", "WS1")
        manager.CreateHouseholdLock("90000072", "90000072", "clinic1", "WS1")
        Dim agent As ParticipantServicesAgent = Instance.ParticipantServicesAgent

        ' Only the first household is unlocked.
        agent.UnlockHousehold("90000071", False)

        ' The agency's open locks are read back, and the filter on the 9000007 prefix keeps locks
        ' from other tests out of the comparison.
        Dim locked As DataTable = agent.GetLockedHouseholds("010").Tables(0)
        Assert.Equal({"90000072"}, locked.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("HouseholdId"))).Where(Function(h) h.StartsWith("9000007")).ToArray())
    End Sub

    ''' <summary>Show Details (030 frmParticipantList.DisplayDetails): the Cert Eff Date of a participant whose category
    ''' changed within her certification (a pseudo certification of the same start date) is that of the certification's
    ''' start (uspGetCertEffectiveDateForPsuedoCert, which the VOC registration's details stopped on).</summary>
    <Fact>
    Public Sub ThePseudoCertificationsEffectiveDateIsThatOfItsCertificationsStart()
        AddMember("90000021", "90000021", "Vance", "Mia", "06/15/2025", "C")
        Dim helper = mServer.NewHelper()
        ' The first certification row: start and effective date both 2026-06-01, ending
        ' 2026-06-15.
        helper.ExecuteNonQuery("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTWICSTATUS) VALUES (9021, '90000021', '2026-06-01', '2026-06-01', '2026-06-15', 'I')")
        ' Same start date but effective 2026-06-15; the expected answer is the shared start,
        ' 2026-06-01, not this row's own effective date.
        helper.ExecuteNonQuery("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTWICSTATUS) VALUES (9022, '90000021', '2026-06-01', '2026-06-15', '2027-05-31', 'C')")

        ' Date.MinValue is passed as the second argument, so the answer is expected from the
        ' member's certification rows alone.
        Assert.Equal(#6/1/2026#, Instance.ParticipantServicesAgent().GetCertEffectiveDateForPsuedoCert("90000021", Date.MinValue))
    End Sub

    ''' <summary>Show Details and the duplicate notice (030 frmParticipantList.DisplayDetails, DisplayDuplicateMessage): the
    ''' clinic search gives the current certification's mid-certification dates and whom a resolved pair makes her a duplicate of.</summary>
    <Fact>
    Public Sub TheListGivesTheMidCertificationDatesAndWhomAResolvedDuplicateDuplicates()
        AddMember("90000031", "90000031", "Quill", "Ada", "06/15/1995", "C")
        ' Alike in name and birth date, in separate households.
        AddMember("90000032", "90000032", "Quill", "Ada", "06/15/1995", "C")
        Dim helper = mServer.NewHelper()
        ' Only the first member is tied to certification 9031, so only she has mid-certification
        ' dates.
        helper.ExecuteNonQuery("UPDATE MEMBER SET CERTIFICATIONID = 9031 WHERE STATEWICID = '90000031'")
        ' Due 2027-04-10, completed 2027-04-02: the two dates expected back, due date first.
        helper.ExecuteNonQuery("INSERT INTO MIDCERTIFICATION (MidCertificationID, CertificationID, DueDate, CompletedDate) VALUES (9031, 9031, '2027-04-10', '2027-04-02')")
        ' One pair marked as duplicate; its key is the two IDs written end to end.
        helper.ExecuteNonQuery("INSERT INTO DuplicateParticipants (DuplicateParticipantID, StateWICID1, StateWICID2, IsDuplicate) VALUES ('9000003190000032', '90000031', '90000032', 'Y')")

        ' Sorted by ID, so items(0) is 90000031.
        Dim items = Instance.ParticipantServicesAgent().SearchClinic("010", "011", "", "", "Quill", "Ada", "", "", "", "", "", "", "").Cast(Of ParticipantListItem)().OrderBy(Function(i) i.StateWicId).ToArray()

        Assert.Equal({#4/10/2027#, #4/2/2027#}, {items(0).MidCertDueDate, items(0).MidCertCompleteDate})
        ' DuplicateOf is Nothing for the first member and becomes "" through If; the second member
        ' names the first.
        Assert.Equal({"", "90000031"}, items.Select(Function(i) If(i.DuplicateOf, "")))
    End Sub

End Class
