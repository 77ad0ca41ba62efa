Imports WIC.CaseloadMgmt

Public Class CaseLoadManagerTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        ' xUnit builds a new test-class instance for each test, so every test re-points the
        ' application at this fixture's database before it runs.
        mServer.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub TheMonthlyTerminationSummaryCountsEachClinicsTerminationsByReasonAndCategory()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO AGENCY (AGENCYID, NAME) VALUES ('001', 'North County')")
        helper.ExecuteNonQuery("INSERT INTO SERVICESITE (AGENCYID, SERVICESITEID, SERVICESITENAME) VALUES ('001', '1', 'Main Clinic')")
        helper.ExecuteNonQuery("INSERT INTO SERVICESITE (AGENCYID, SERVICESITEID, SERVICESITENAME) VALUES ('001', '12', 'Annex')")
        ' Only reason 5 gets a description. Reason 7 (row 5) is left out of the dictionary so that
        ' its item reads "Unknown".
        helper.ExecuteNonQuery("INSERT INTO REFERENCEDICTIONARY (CATEGORY, EXTERNALID, DESCRIPTION) VALUES ('TERMREASON', '5', 'Moved away')")
        ' Each row is certification id, clinic, status, reason and termination date. The March
        ' 2024 rows are 1–5; row 6 (April) falls outside the month asked for. The test expects
        ' only two items, so rows 4 (reason 0) and 6 give none.
        Dim terminations = {New Object() {1, "1", "P", "5", "3/10/2024"}, New Object() {2, "1", "P", "5", "3/20/2024"},
                            New Object() {3, "1", "I", "5", "3/21/2024"}, New Object() {4, "1", "B", "0", "3/22/2024"},
                            New Object() {5, "12", "C", "7", "3/5/2024"}, New Object() {6, "1", "P", "5", "4/1/2024"}}
        For Each row In terminations
            ' The MEMBER row comes first, with the same W-prefixed id the CERTCONTACT row uses,
            ' e.g. row 1 gives W1.
            helper.ExecuteNonQuery(String.Format("INSERT INTO MEMBER (STATEWICID) VALUES ('W{0}')", row(0)))
            ' The whole object array is passed as String.Format's argument list, so {0}..{4} take
            ' the row's five values in order.
            helper.ExecuteNonQuery(String.Format("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, AGENCYID, SERVICESITEID, CERTWICSTATUS, CERTTERMREASON, CERTTERMDATE) VALUES ({0}, 'W{0}', '001', '{1}', '{2}', '{3}', '{4}')", row))
        Next

        ' Agency 001, the clinics as one comma-separated list, then month 3 and year 2024.
        Dim items = New CaseLoadManager().GetMonthlyTerminationSummaryItems("001", "1,12", 3, 2024)

        Assert.Equal(2, items.Count)
        ' Single fails unless both pregnant rows and the infant row of Main Clinic with reason 5
        ' come back as one item: 2 pregnant, 1 infant.
        Dim moved = items.Cast(Of MonthlyTerminationSummaryListItem)().Single(Function(i) i.TermReasonCode = "5")
        Assert.Equal("Main Clinic", moved.ClinicName)
        Assert.Equal("Moved away", moved.TermReasonDesc)
        Assert.Equal(2, moved.PregnantCnt)
        Assert.Equal(1, moved.InfantCnt)
        Dim other = items.Cast(Of MonthlyTerminationSummaryListItem)().Single(Function(i) i.TermReasonCode = "7")
        Assert.Equal("Unknown", other.TermReasonDesc)
    End Sub

    <Fact>
    Public Sub TheDualParticipationCasesListEachPairWithTheSecondMembersOwnMonthAlsoWhenItHasNoMeasurement()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO HOUSEHOLD (HOUSEHOLDID, ADDRESS, LOCALMUNICIPALITYID) VALUES ('D0000001', '5 Elm Street', '0001')")
        For Each id In {"D0000011", "D0000012"}
            helper.ExecuteNonQuery(String.Format("INSERT INTO MEMBER (STATEWICID, HOUSEHOLDID, WICSTATUS) VALUES ('{0}', 'D0000001', 'C')", id))
            ' Certification ids come from the id's last two digits: "D0000011".Substring(6) is
            ' "11", giving 9711; the other member gets 9712.
            helper.ExecuteNonQuery(String.Format("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTEFFECTIVEDATE) VALUES ({1}, '{0}', '2026-10-01')", id, 9700 + CInt(id.Substring(6))))
        Next
        ' Only D0000011 gets a measurement. Its partner D0000012 has none, which is the case the
        ' test's name covers.
        helper.ExecuteNonQuery("INSERT INTO ANTHROPCONTACT (STATEWICID, MEASUREMENTDATE, WEIGHTPOUNDS, WEIGHTOUNCES) VALUES ('D0000011', '2026-10-01', 30, 4)")
        ' The pair is stored in both directions with different months: 202611 when D0000011 is
        ' first, 202612 when D0000012 is first.
        For Each pair In {("D0000011", "D0000012", 202611), ("D0000012", "D0000011", 202612)}
            helper.ExecuteNonQuery(String.Format("INSERT INTO DUPLICATEENROLLPARTICIPATION (STATEWICID1, LASTNAME1, FIRSTNAME1, GENDER1, DATEOFBIRTH1, STATEWICID2, LASTNAME2, FIRSTNAME2, GENDER2, DATEOFBIRTH2, PARTICIPATIONCYM, PARTAGENCYID, PARTSERVICESITEID) VALUES ('{0}', 'Lee', 'Ana', 'F', '2024-01-01', '{1}', 'Lee', 'Ana', 'F', '2024-01-01', {2}, '010', '011')", pair.Item1, pair.Item2, pair.Item3))
        Next

        ' The "D" prefix drops dual-participation rows that other tests or the shipped data left
        ' in the shared database.
        Dim items = New CaseLoadManager().GetDualPartcipationCasesItems().Cast(Of DualParticipationCasesListItem)().Where(Function(i) i.StateWicId1.StartsWith("D")).ToList()

        Assert.Equal({"D0000011", "D0000012"}, items.Select(Function(i) i.StateWicId1).OrderBy(Function(i) i))
        Dim first = items.Single(Function(i) i.StateWicId1 = "D0000011")
        ' D0000011's row carries 202612, the month of the row where D0000012 is first, rather than
        ' its own 202611. The start date is the first day of that month.
        Assert.Equal(202612, first.ParticipationCYM2)
        Assert.Equal(New Date(2026, 12, 1), first.PartStartDate2)
    End Sub

    <Fact>
    Public Sub TheFoodPrescriptionStateTotalsLeaveTheHiddenAgencysParticipantsOutOfTheStatusTotal()
        Dim helper = mServer.NewHelper()
        helper.ExecuteNonQuery("INSERT INTO FOODITEM (FOODITEMID, DESCRIPTION, ACTIVE) VALUES (9801, 'Whole milk', 'Y')")
        helper.ExecuteNonQuery("INSERT INTO FOODPRESCRIPTIONTYPEITEM (FOODPRESCRIPTIONTYPEID, FOODITEMID, QUANTITY) VALUES (9801, 9801, 2)")
        ' One member is at agency 010 and one at "88". Both get a March 2019 prescription of type
        ' 9801.
        For Each member In {("P0000011", "010"), ("P0000012", "88")}
            helper.ExecuteNonQuery(String.Format("INSERT INTO MEMBER (STATEWICID, AGENCYID) VALUES ('{0}', '{1}')", member.Item1, member.Item2))
            helper.ExecuteNonQuery(String.Format("INSERT INTO FOODPRESCRIPTION (STATEWICID, PRESCRIPTIONDATE, WICSTATUS, FOODPRESCRIPTIONTYPEID) VALUES ('{0}', '2019-03-15', 'C', 9801)", member.Item1))
        Next

        Dim state = New CaseLoadManager().GetFoodPrescriptionReportItems(Nothing, New Date(2019, 3, 31), New Date(2019, 3, 1)).Cast(Of FoodPrescriptionReportListItem)().Single(Function(i) i.FoodPrescriptionTypeId = 9801)

        ' Both the participant count and the status total are expected to be 1, not 2.
        Assert.Equal({1, 1}, {CInt(state.ParticipantCount), CInt(state.TotalForStatus)})
    End Sub

End Class

''' <summary>P9 Calculate Estimated Eligible Caseload (060 frmEstimatedEligibleCaseload, frmAddMonth: a new month).</summary>
Public Class EstimatedEligibleCaseloadJobTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        ' Only the application is re-pointed; the server is not kept, because these tests read and
        ' write through CaseLoadManager alone.
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub ANewMonthGivesEachShippedClinicAnEstimateInItsCounty()
        Dim manager As New CaseLoadManager()
        ' The month is given as yyyyMM text.
        manager.SaveEligibleEstimatesMonth("202612")

        ' Clinic 011's estimate for the month just added is expected under county 001.
        Dim central = manager.GetEligibleEstimates("011").Cast(Of EligibleEstimate)().Single(Function(e) e.EstimateDate = "202612")
        Assert.Equal("001", central.CountyCode)
    End Sub

End Class

''' <summary>P9 County Caseload (030 frmCountyCaseloads: the fiscal year's county and municipality estimates, typed and saved).</summary>
Public Class CountyCaseloadJobTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub TheFiscalYearListsTheShippedCountiesAndMunicipalitiesAndKeepsTheEstimatesTyped()
        Dim manager As New CaseLoadManager()
        Dim counties = manager.GetCountyEstimates("2027")
        Dim municipalities = manager.GetMunicipalityEstimates("2027")
        ' Sorted before comparing, so the order the manager returns does not matter.
        Assert.Equal({"001", "002"}, counties.Cast(Of CountyEstimatedItem)().Select(Function(c) c.CountyCode).OrderBy(Function(c) c))
        Assert.Equal({"0001", "0002"}, municipalities.Cast(Of MunicipalityEstimatedItem)().Select(Function(m) m.LegalMunicipalityCode).OrderBy(Function(m) m))

        ' As the window's OK: the typed estimates, stamped with the user and the time.
        For Each county As CountyEstimatedItem In counties
            ' County 001 gets 1200 and any other gets 800. Each county also gets a score of 2.5
            ' and the user and time stamp the window's OK sets.
            county.EstimatedEligiblesBalanceAmount = If(county.CountyCode = "001", 1200, 800) : county.AffirmativeActionScore = 2.5D
            county.ModifyUserId = "CLINIC1" : county.ModifyDate = Now
        Next
        For Each municipality As MunicipalityEstimatedItem In municipalities
            municipality.EstimatedEligiblesBalanceAmount = 700 : municipality.ModifyUserId = "CLINIC1" : municipality.ModifyDate = Now
        Next
        ' Municipalities are passed first, then counties.
        manager.SaveCountyMunicipalityCaseload(municipalities, counties)

        Assert.Equal({1200, 800}, manager.GetCountyEstimates("2027").Cast(Of CountyEstimatedItem)().OrderBy(Function(c) c.CountyCode).Select(Function(c) c.EstimatedEligiblesBalanceAmount))
        ' Index 0 is enough here, since every county was given the same 2.5.
        Assert.Equal(2.5D, manager.GetCountyEstimates("2027")(0).AffirmativeActionScore)
        ' No sort is needed: every municipality was given 700.
        Assert.Equal({700, 700}, manager.GetMunicipalityEstimates("2027").Cast(Of MunicipalityEstimatedItem)().Select(Function(m) m.EstimatedEligiblesBalanceAmount))
    End Sub

End Class

''' <summary>P9 Assigned Caseload (060 frmAssignedCaseload: the clinics' assigned caseloads, ParticipantManager.GetClinicCaseLoadListItems).</summary>
Public Class AssignedCaseloadJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub EachClinicIsListedWithTheCaseloadAssignedToItByCategory()
        Dim helper = mServer.NewHelper()
        ' These are UPDATEs, so the shipped reference data must already hold rows for 010/011.
        ' Pregnant (P) goes to 100 and child (C) to 200, and the infant count is left untouched.
        helper.ExecuteNonQuery("UPDATE ASSIGNEDCASELOADSS SET TOTALASSIGNEDCASELOAD = 300 WHERE AGENCYID = '010' AND SERVICESITEID = '011'")
        helper.ExecuteNonQuery("UPDATE STATUSASSIGNEDCASELOADSS SET ASSIGNEDCASELOAD = 100 WHERE AGENCYID = '010' AND SERVICESITEID = '011' AND WICSTATUS = 'P'")
        helper.ExecuteNonQuery("UPDATE STATUSASSIGNEDCASELOADSS SET ASSIGNEDCASELOAD = 200 WHERE AGENCYID = '010' AND SERVICESITEID = '011' AND WICSTATUS = 'C'")

        ' Empty strings for both arguments list every clinic: 000, 011, 012 and 88.
        Dim clinics = New WIC.Participant.ParticipantManager().GetClinicCaseLoadListItems(String.Empty, String.Empty).Cast(Of ClinicCaseLoadListItem)().ToList()

        Assert.Equal({"000", "011", "012", "88"}, clinics.Select(Function(c) c.ServicesiteId).OrderBy(Function(s) s))
        Dim central = clinics.Single(Function(c) c.ServicesiteId = "011")
        ' The order is total, pregnant, child, infant. The infant 0 is the value left by the
        ' shipped data.
        Assert.Equal({300, 100, 200, 0}, {central.Totalassignedcaseload, central.Pregnantcaseload, central.Childcaseload, central.Infantcaseload})
    End Sub

End Class

''' <summary>P9 Assigned Caseload (060 frmAssignedCaseload) as the window loads it online, where caseloads are kept per clinic
''' (CASELOAD_BY_SERVICESITE): the entry counter counts the clinics it lists.</summary>
Public Class AssignedCaseloadWindowJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Public Sub New(services As WebServicesStandIn)
        services.WorkOnlineAs("clinic1", "Clinic123!")
        ' The current principal is cast to a staff member and placed at agency 010, clinic 011,
        ' before the window reads it.
        CType(Threading.Thread.CurrentPrincipal, WIC.Security.IStaffMember).SetLocation(New WIC.Security.Location With {.AgencyId = "010", .ClinicId = "011"})
    End Sub

    <Fact>
    Public Sub TheEntryCounterCountsTheClinicsListed()
        Using form As New WIC.Windows.CaseloadMgmt.frmAssignedCaseload()
            ' Show runs the window's load, which fills ClinicCaseloadListItems and the counter.
            form.Show()

            ' The counter is read by reflection as a non-public instance property.
            Dim entries = CType(form.GetType().GetProperty("nudEntries", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form), System.Windows.Forms.NumericUpDown)
            ' The title, the list's count and the counter must all agree, at the four clinics of
            ' the shipped data.
            Assert.Equal({"Assigned Caseload(Clinic)", "4", "4"}, {form.Text, CStr(form.ClinicCaseloadListItems.Count), CStr(entries.Value)})
        End Using
    End Sub

End Class

''' <summary>P9 Edit Assigned Caseload (060 frmEditAssignedCaseload: ParticipantManager.SaveClinicCaseLoad) and the state office's
''' Actual Enrollment versus Caseload Assigned report (062 frmStateOfficeReportList: GetEnrolledVsCaseloadAssignedItems).</summary>
Public Class EnrolledVsCaseloadAssignedJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TheMonthsReportHoldsTheClinicsAssignedCaseloadAndItsEnrolledMembers()
        ' The Central Clinic's caseload, edited as the window does: 40 pregnant women; one pregnant member certified this
        ' month, in Capital City.
        Dim participants As New WIC.Participant.ParticipantManager
        Dim caseload As ClinicCaseLoad = participants.GetClinicCaseLoad("010", "011")
        For Each status As ClinicStatusAssignedCaseLoad In caseload.ClinicStatusAssignedCaseLoads
            ' Only the pregnant status is changed to 40, and the clinic total is set to match,
            ' before the caseload is saved as one object.
            If status.WicStatus = "P" Then status.AssignedCaseLoad = 40
        Next
        caseload.ClinicAssignedCaseLoad.TotalAssignedCaseLoad = 40
        participants.SaveClinicCaseLoad(caseload)
        AddHousehold("H0000001")
        ' Certification id 1 with an end date gives her a valid certification. Her CERTCONTACT row
        ' is written next with the same id.
        AddMember("Z0000001", "H0000001", "ANA", Today.AddYears(-25), "P", 1, Today.AddMonths(6))
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTEFFECTIVEDATE, CERTENDDATE, CERTWICSTATUS) VALUES (1, 'Z0000001', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', 'P')", Today, Today.AddMonths(6))

        Dim rows = New CaseLoadManager().GetEnrolledVsCaseloadAssignedItems(Today.Month, Today.Year).Cast(Of ActualEnrollmentVsCaseloadAssignedListItem)().ToList()
        ' Exactly one row is expected to carry an assigned caseload, and its value is the 40 saved
        ' above.
        Assert.Equal({40}, rows.Where(Function(r) r.CaseloadAssigned > 0).Select(Function(r) r.CaseloadAssigned))
        Dim enrolled = rows.Single(Function(r) r.ActualEnrolled > 0)
        ' The enrolled row is expected at clinic 011, status P, municipality "Capital City", with
        ' 1 member.
        Assert.Equal({"011", "P", "Capital City", "1"}, {enrolled.ServiceSiteId, enrolled.WicStatusCode, enrolled.MunicipalityDesc, CStr(enrolled.ActualEnrolled)})
        ' The same month a year later holds neither the enrolment nor the caseload rows, so the
        ' list comes back empty.
        Assert.Empty(New CaseLoadManager().GetEnrolledVsCaseloadAssignedItems(Today.Month, Today.Year + 1))
    End Sub

End Class
