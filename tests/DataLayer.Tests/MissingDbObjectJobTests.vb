' Five test classes each follow one job through a service agent: upcoming high-risk appointments,
' vendor sanction points and event reassignment, nutrition goals and materials, mothers offered
' for an infant, and ineligibility counts. The vendor class logs in online through the
' WebServicesStandIn fixture and seeds the central database with its helper. The other classes
' derive from ClinicJobTestBase and seed through AddHousehold, AddMember and Exec. Each test
' inserts only the rows its call depends on, calls the agent through Instance, and checks either
' the returned items or the tables afterwards.
Imports WIC.ServiceAgents

''' <summary>
''' P4 clinic report list > Upcoming High Risk Appointments (005 frmReportDialog, offline at the Central Clinic:
''' CalendarManager.GetUpcomingHighRiskAppointments over V_Upcoming_HighRisk_Appointments).
''' </summary>
Public Class UpcomingHighRiskAppointmentJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub OnlyTheHighRiskMembersAppointmentsAreListed()
        AddHousehold("10000051")
        AddMember("20000051", "10000051", "Hana", Today.AddYears(-2), "C", 51, Today.AddMonths(6))
        AddMember("20000052", "10000051", "Ivy", Today.AddYears(-3), "C", 52, Today.AddMonths(6))
        ' The two certifications differ only in HIGHRISK, Y for the first child and N for the
        ' second.
        For Each cert In {New With {.Id = 51, .Wic = "20000051", .Risk = "Y"}, New With {.Id = 52, .Wic = "20000052", .Risk = "N"}}
            Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, AGENCYID, SERVICESITEID, CERTWICSTATUS, HIGHRISK, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ({0}, '{1}', '2026-01-05', '2026-01-05', '{2:yyyy-MM-dd}', '010', '011', 'C', '{3}', 'setup', '2026-01-05', 'N')", cert.Id, cert.Wic, Today.AddMonths(6), cert.Risk)
        Next
        Dim calendar = Instance.CalendarServicesAgent()
        For Each wicId In {"20000051", "20000052"}
            Dim appointment As New WIC.Calendar.Appointment
            appointment.AgencyId = "010" : appointment.ClinicId = "011" : appointment.AppointmentTypeId = 1 : appointment.ResourceId = 1 : appointment.ResourceColumn = 1
            appointment.ApptDate = Today.AddDays(3) : appointment.AppointmentTime = "1000" : appointment.Duration = 30
            appointment.HouseholdId = "10000051" : appointment.StateWicId = wicId
            ' Both children get the same date, time and resource, so only their certification's
            ' risk flag tells their appointments apart.
            calendar.SaveAppointment(appointment)
        Next

        ' The window runs from today to fourteen days ahead and holds both appointments, three
        ' days out; with the last argument True, only the high-risk child's appointment is
        ' expected back.
        Dim listed = calendar.GetUpcomingAppointments("010", "011", Today, Today.AddDays(14), 0, True).Cast(Of WIC.Calendar.AppointmentListItem)().ToList()

        Assert.Equal({"20000051"}, listed.Select(Function(a) a.StateWicId))
        ' The member name comes back as last name, comma, first name.
        Assert.Equal("Lee, Hana", listed(0).MemberName)
        Assert.Equal("5555550123", listed(0).Telephone)
    End Sub

End Class

''' <summary>
''' VF2 vendor events through VendorFolder's online agents: the monitoring on-site warning letter's sanction-point total
''' (064 LetterMailMergeGenerator) and an event's reassignment to another vendor (064 frmReassignment: search by vendor
''' or stamp number, then reassign).
''' </summary>
Public Class VendorEventObjectJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub TheWarningLetterCountsTheVendorsSanctionPointsInForce()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('551', 'Sanction Grocery', '5501', '3')")
        ' Event 5501 carries 10 points and applies until a year from now.
        central.ExecuteNonQuery(String.Format("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE, SANCTIONPOINTS, APPLYUPTO) VALUES (5501, '551', '{0:yyyy-MM-dd}', 1, 10, '{1:yyyy-MM-dd}')", Today.AddMonths(-2), Today.AddYears(1)))
        ' A follow-up of 5 points with no APPLYUPTO date.
        central.ExecuteNonQuery(String.Format("INSERT INTO FOLLOWUPACTIVITY (FOLLOWUPACTIVITYID, VENDORID, STARTDATE, TYPE, SANCTIONPOINTS, APPLYUPTO) VALUES (5502, '551', '{0:yyyy-MM-dd}', 1, 5, NULL)", Today.AddMonths(-1)))
        ' Event 5503's 7 points applied only up to a year ago.
        central.ExecuteNonQuery(String.Format("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE, SANCTIONPOINTS, APPLYUPTO) VALUES (5503, '551', '{0:yyyy-MM-dd}', 1, 7, '{1:yyyy-MM-dd}')", Today.AddYears(-3), Today.AddYears(-1)))

        ' 10 + 5 = 15: the expired event's 7 points are left out. The vendor id string is
        ' converted to Integer for the call.
        Assert.Equal(15, Instance.VendorServicesAgent().GetSanctionPointTotal(CType("551", Integer), DateTime.Today))
    End Sub

    <Fact>
    Public Sub AnEventFoundByStampNumberIsReassignedWithItsFollowups()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('561', 'Old Grocery', '5601', '3')")
        central.ExecuteNonQuery("INSERT INTO VENDOR (VENDORID, TRADENAME, STAMPNUMBER, CURRENTSTATUS) VALUES ('562', 'New Grocery', '5602', '3')")
        central.ExecuteNonQuery("INSERT INTO Address (AddressID, Address1, City, StateCd, ZIPCode) VALUES (5602, '9 Oak St', 'Springfield', 'ZZ', '12345')")
        ' The new vendor's physical address is linked by table name VENDOR, key 562 and type Phys;
        ' the quick search is expected to return it as PHYSICALADDRESS.
        central.ExecuteNonQuery("INSERT INTO AddressCrossRef (AddressCrossRefID, TableName, TableKey, AddressID, AddressType, Active) VALUES (5602, 'VENDOR', '562', 5602, 'Phys', 'Y')")
        central.ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (5611, '561', '2026-03-01', 1)")
        central.ExecuteNonQuery("INSERT INTO FOLLOWUPACTIVITY (FOLLOWUPACTIVITYID, VENDORID, STARTDATE, TYPE) VALUES (5612, '561', '2026-03-02', 2)")
        central.ExecuteNonQuery("INSERT INTO FOLLOWUPACTIVITY (FOLLOWUPACTIVITYID, VENDORID, STARTDATE, TYPE) VALUES (5613, '561', '2026-03-03', 2)")
        ' Under event 5611 hangs follow-up 5612, which is itself the parent of 5613; 5614 is
        ' linked under 5611 further down.
        central.ExecuteNonQuery("INSERT INTO EVENTRELATIONSHIP (EVENTID, FOLLOWUPACTIVITYID) VALUES (5611, 5612)")
        central.ExecuteNonQuery("INSERT INTO FOLLOWUPRELATIONSHIP (PARENTFOLLOWUPACTIVITYID, CHILDFOLLOWUPACTIVITYID) VALUES (5612, 5613)")
        ' Event 5621 already belongs to the new vendor and is where 5614 will go.
        central.ExecuteNonQuery("INSERT INTO EVENT (EVENTID, VENDORID, STARTDATE, TYPE) VALUES (5621, '562', '2026-03-05', 1)")
        central.ExecuteNonQuery("INSERT INTO FOLLOWUPACTIVITY (FOLLOWUPACTIVITYID, VENDORID, STARTDATE, TYPE) VALUES (5614, '561', '2026-03-04', 2)")
        central.ExecuteNonQuery("INSERT INTO EVENTRELATIONSHIP (EVENTID, FOLLOWUPACTIVITYID) VALUES (5611, 5614)")

        ' The search uses the stamp number alone, with the first argument empty.
        Dim found = Instance.VendorServicesAgent().VendorQuickSearch("", "5602").Tables(0)
        Assert.Equal("562", found.Rows(0)("VENDORID").ToString())
        Assert.Equal("9 Oak St", found.Rows(0)("PHYSICALADDRESS").ToString())
        ' the follow-up 5614 alone goes under the new vendor's event; then the event with what is left under it
        Instance.VendorServicesAgent().VendorEventReassign(Nothing, "5614", "562", "5621", True, False, "clinic1")
        ' Passing only the event id moves 5611 to vendor 562 with the follow-ups still under it,
        ' 5612 and 5613.
        Instance.VendorServicesAgent().VendorEventReassign("5611", Nothing, "562", Nothing, False, False, "clinic1")

        ' Counts the rows, among both events and the three follow-ups, whose vendor is not 562;
        ' zero means every one moved.
        Assert.Equal(0L, CLng(central.ExecuteScalar("SELECT COUNT(*) FROM (SELECT VENDORID FROM EVENT WHERE EVENTID IN (5611, 5621) UNION ALL SELECT VENDORID FROM FOLLOWUPACTIVITY WHERE FOLLOWUPACTIVITYID BETWEEN 5612 AND 5614) x WHERE VENDORID <> '562'")))
        Assert.Equal(5621L, CLng(central.ExecuteScalar("SELECT EVENTID FROM EVENTRELATIONSHIP WHERE FOLLOWUPACTIVITYID = 5614")))
        ' 5612 stays linked to its own event, now under the new vendor.
        Assert.Equal(5611L, CLng(central.ExecuteScalar("SELECT EVENTID FROM EVENTRELATIONSHIP WHERE FOLLOWUPACTIVITYID = 5612")))
    End Sub

End Class

''' <summary>
''' F1 folder's Nutrition Education tab (offline at the Central Clinic): a goal (062 frmGoal, SaveGoal) and the materials
''' given (062 frmMaterialContact, SaveMaterialContact), saved and then edited to another date.
''' </summary>
Public Class NutritionEducationContactJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AGoalIsSavedAndMovedToItsNewDate()
        AddHousehold("10000061")
        AddMember("20000061", "10000061", "Gina", Today.AddYears(-25), "P")
        Dim goal As New WIC.Participant.GoalContact
        goal.StateWicId = "20000061" : goal.ContactDate = Today.AddDays(-2) : goal.GoalCode = "1" : goal.GoalResultCode = "2" : goal.WicStatus = "P" : goal.ModifyUser = "clinic1"
        ' The goal SaveGoal returns is the one edited and saved again.
        goal = Instance.ParticipantServicesAgent().SaveGoal(goal)
        goal.ContactDate = Today
        Instance.ParticipantServicesAgent().SaveGoal(goal)

        Dim helper = mServer.NewHelper()
        ' One row after two saves shows that the edit replaced the goal rather than adding a
        ' second one.
        Assert.Equal(1L, CLng(helper.ExecuteScalar("SELECT COUNT(*) FROM GOALCONTACT WHERE STATEWICID = '20000061'")))
        Assert.Equal("2", helper.ExecuteScalar(String.Format("SELECT GOALRESULT FROM GOALCONTACT WHERE STATEWICID = '20000061' AND GOAL = '1' AND CONTACTDATE = '{0:yyyy-MM-dd}'", Today)))
    End Sub

    <Fact>
    Public Sub TheMaterialsGivenAreSavedAndReplacedWhenTheContactIsEdited()
        AddHousehold("10000062")
        AddMember("20000062", "10000062", "Mia", Today.AddYears(-25), "P")
        ' save builds a dsMaterialContact with one row per material id; an oldDay other than
        ' Date.MinValue marks the call as an edit of the contact on that date.
        Dim save = Sub(day As Date, oldDay As Date, ids As Integer())
                       Using ds As New WIC.Participant.dsMaterialContact
                           For Each id In ids
                               Dim row = ds.MATERIALCONTACT.NewMATERIALCONTACTRow
                               row.STATEWICID = "20000062" : row.MATERIALDATE = day : row.MATERIALID = id : row.MODIFYUSERID = "clinic1" : row.MODIFYDTTM = Now
                               If oldDay <> Date.MinValue Then row.OLDMATERIALDATE = oldDay
                               ds.MATERIALCONTACT.AddMATERIALCONTACTRow(row)
                           Next
                           ' AcceptChanges leaves every row in the Unchanged state before the
                           ' dataset goes to SaveMaterialContact.
                           ds.AcceptChanges()
                           Instance.ParticipantServicesAgent().SaveMaterialContact(ds)
                       End Using
                   End Sub
        ' The first contact gives materials 1 and 2 three days ago; the edit moves it to yesterday
        ' with materials 2 and 3.
        save(Today.AddDays(-3), Date.MinValue, {1, 2})
        save(Today.AddDays(-1), Today.AddDays(-3), {2, 3})

        Dim helper = mServer.NewHelper()
        ' 2 + 3 = 5 on yesterday's date and two rows in all, so the rows for the old date were
        ' replaced.
        Assert.Equal(5L, CLng(helper.ExecuteScalar(String.Format("SELECT SUM(MATERIALID) FROM MaterialContact WHERE STATEWICID = '20000062' AND MaterialDate = '{0:yyyy-MM-dd}'", Today.AddDays(-1)))))
        Assert.Equal(2L, CLng(helper.ExecuteScalar("SELECT COUNT(*) FROM MaterialContact WHERE STATEWICID = '20000062'")))
        ' A new contact, with no old date, for material 3 on yesterday, which already holds it,
        ' must throw.
        Assert.ThrowsAny(Of Exception)(Sub() save(Today.AddDays(-1), Date.MinValue, {3}))
    End Sub

End Class

''' <summary>
''' F1 folder's Health Information > link an infant to the mother (062 frmLinkedParticipant, offline at the Central
''' Clinic: GetPossibleMothers over V_LINK_CHILDREN_TO_MOTHER): the women delivered about the infant's birth date.
''' </summary>
Public Class LinkChildToMotherJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TheMotherDeliveredOnTheInfantsBirthDateIsOffered()
        Dim born = Today.AddMonths(-1)
        AddHousehold("10000071")
        AddMember("20000071", "10000071", "Rosa", Today.AddYears(-28), "B")
        AddMember("20000072", "10000071", "Dora", Today.AddYears(-30), "N")
        Exec("INSERT INTO POSTPARTUM (POSTPARTUMID, STATEWICID, ACTDELIVDATE) VALUES (71, '20000071', '{0:yyyy-MM-dd}')", born)
        ' The second woman delivered twenty days before the infant's birth date, the first on that
        ' date.
        Exec("INSERT INTO POSTPARTUM (POSTPARTUMID, STATEWICID, ACTDELIVDATE) VALUES (72, '20000072', '{0:yyyy-MM-dd}')", born.AddDays(-20))

        Dim mothers = Instance.ParticipantServicesAgent().GetPossibleMothers(born).Cast(Of WIC.Participant.ParticipantLinkItem)().ToList()

        ' Only the woman who delivered on the birth date is offered.
        Assert.Equal({"20000071"}, mothers.Select(Function(m) m.StateWicId))
        ' The name comes back as first name, then last name.
        Assert.Equal("Rosa Lee", mothers(0).Name)
    End Sub

End Class

''' <summary>
''' ParticipantList clinic report list > Ineligibility (062 frmClinicReportDialog, offline at the Central Clinic:
''' GetIneligibleMembers): the certifications found ineligible in the dates, counted by reason and WIC category.
''' </summary>
Public Class IneligibleMembersReportJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TheCertificationsFoundIneligibleInTheDatesAreCountedByReasonAndCategory()
        ' Ids 81 and 82 are C with reason 3, 83 is P with reason 2, and 84 is C with reason 3 but
        ' dated 40 days ago.
        For Each c In {New With {.Id = 81, .Wic = "C", .Reason = "3", .Day = Today.AddDays(-5)}, New With {.Id = 82, .Wic = "C", .Reason = "3", .Day = Today.AddDays(-2)},
                       New With {.Id = 83, .Wic = "P", .Reason = "2", .Day = Today.AddDays(-1)}, New With {.Id = 84, .Wic = "C", .Reason = "3", .Day = Today.AddDays(-40)}}
            ' STATEWICID is 200000 followed by the id, for example 20000081.
            Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, AGENCYID, SERVICESITEID, CERTWICSTATUS, CERTINELIGIBLEDATE, CERTINELIGIBLEREASON) VALUES ({0}, '200000{0}', '010', '011', '{1}', '{2:yyyy-MM-dd}', '{3}')", c.Id, c.Wic, c.Day, c.Reason)
        Next

        ' The range covers the last 30 days, so certification 84 is left out.
        Dim listed = Instance.ParticipantServicesAgent().GetIneligibleMembers("010", "011", Today.AddDays(-30), Today).Cast(Of WIC.Participant.IneligibleMemberListItem)().ToList()

        ' Reason 3 counts 81 and 82 as 2 and reason 2 counts 83 as 1; sorting the joined strings
        ' keeps the check independent of the order returned.
        Assert.Equal({"Not a resident of the state:1", "Over income:2"}, listed.Select(Function(i) i.IneligibilityReason & ":" & i.Count).OrderBy(Function(s) s))
        ' Every item carries the clinic name of site 011.
        Assert.All(listed, Sub(i) Assert.Equal("Central Clinic", i.ClinicName))
    End Sub

End Class
