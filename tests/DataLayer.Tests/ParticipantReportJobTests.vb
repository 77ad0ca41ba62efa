''' <summary>
''' P8 report picks of the Participant List over the report queries shipped in db/: Certification Due
''' (GetCertificationDue), Delayed Blood Work (V_DelayedBloodWorkListItems), Kept vs. Missed Appointments and Average
''' Participants per Formula Type (the query texts of their views), Participant High Risk (uspGetHighRiskParticipants) and
''' its state summary (V_PARTICIPANT_HIGHRISK's SQLTEXT2),
''' Peer Counselor Contact Pending - Breastfeeding and Frequency - Prenatal (GetPCContactPendingBf, GetPCContactFreqPn), the
''' folder's EBT shopping list (GetEbtIssuance, its text parameters sent as NVarChar), the state office's Redeemed
''' and Reported Participation WIC - Monthly Unduplicated (uspRedeem/uspRptdParticipationWicUnduplicated_Select), its Clinic
''' Activity (uspClinicActivity_Select and its STATE totals over V_CLINIC_ACTIVITY), its Staff Activity (the query texts of
''' V_STAFFACTIVITY and V_STAFFACTIVITY_STATEWIDE) and Breastfeeding Summary (GetBFSummary); the state office's reports over
''' benefit sets, instruments and certifications of a month (FI Redemption, Comparison of Prenatal and Postpartum
''' Certifications, Initial and Closeout Participation, Overpriced Checks, Bank Reconciliation Control, Checks with No Issuance
''' Information, Reported Participation versus and Caseload Assigned Comparison); the Summary Statistics Report - Supplemental's
''' adjunctive, infant and child and women risk factor sections (uspSummaryStatistics_DPE, _ICRF, _WomenRF).
''' </summary>
Public Class ParticipantReportJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    ''' <summary>
    ''' Hands the shared server to ClinicJobTestBase, which supplies the AddHousehold, AddMember and
    ''' Exec helpers used below.
    ''' </summary>
    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub CertificationDueListsTheMemberDueInTheRange()
        AddHousehold("10000051")
        ' The last argument is the date this test treats as due: 5 days ahead here and 60 ahead
        ' for the next member, so only this one falls inside a window from today to 31 days ahead.
        AddMember("20000051", "10000051", "Ida", Today.AddYears(-3), "C", 51, Today.AddDays(5))
        AddMember("20000052", "10000051", "Jo", Today.AddYears(-30), "P", 52, Today.AddDays(60))
        Dim ds As New WIC.Participant.dsCertificationDue
        ' Each parameter is given as name, SqlDbType turned by CStr into the enum's number, size
        ' (empty where the type takes none) and value as text.
        WIC.ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet(ds, "dbo.GetCertificationDue", {
            New String() {"@startDate", CStr(SqlDbType.Date), "", Today.ToString("yyyy-MM-dd")},
            New String() {"@expireDate", CStr(SqlDbType.Date), "", Today.AddDays(31).ToString("yyyy-MM-dd")},
            New String() {"@granteeId", CStr(SqlDbType.Int), "", "0"},
            New String() {"@agencyId", CStr(SqlDbType.VarChar), "3", "010"},
            New String() {"@clinicIdList", CStr(SqlDbType.VarChar), "8000", "011"}})
        ' Filtered on the 2000005 prefix so members other tests left in the database don't count.
        Assert.Equal({"20000051"}, ds.Member.Select(Function(r) r.StateWicId).Where(Function(id) id.StartsWith("2000005")))
    End Sub

    <Fact>
    Public Sub DelayedBloodWorkListsTheMemberWhoseLatestResultIsDelayed()
        AddHousehold("10000053")
        ' 20000053's only blood work row, three days old and flagged delayed, is therefore her
        ' latest result.
        AddMember("20000053", "10000053", "Kim", Today.AddYears(-1), "I", 53, Today.AddMonths(6))
        Exec("INSERT INTO BLOODWORK (STATEWICID, RESULTDATE, DELAYEDBLOODWORK) VALUES ('20000053', '{0:yyyy-MM-dd}', 'Y')", Today.AddDays(-3))
        ' Agency 010, with a clinic list holding only 011.
        Dim items = New WIC.Participant.ParticipantManager().GetDelayedBloodWorkListItems("010", {"011"})
        Assert.Equal({"20000053"}, items.Cast(Of WIC.Participant.BloodWorkListItem)().Select(Function(i) i.StateWicId))
    End Sub

    <Fact>
    Public Sub AverageParticipantsPerFormulaTypeCountsEachMonthOfATwelveMonthRange()
        ' The first day of this month; the range is the eleven months before it plus this one.
        Dim first As New Date(Today.Year, Today.Month, 1)
        ' One set issued on the first day eleven months back, which is the range's first month.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, ISSUEDDATE) VALUES (55, '20000055', '010', '011', '{0:yyyy-MM-dd}')", first.AddMonths(-11))
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID) VALUES (55, 55)")
        ' One instrument in that set, with one item linking distribution item 203 to food item
        ' 103.
        Exec("INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, FOODITEMID) VALUES (55, 203, 103)")
        ' m(0) is eleven months back and m(11) is this month; from a March, m(0) is the previous
        ' April.
        Dim m = Enumerable.Range(0, 12).Select(Function(i) first.AddMonths(i - 11)).ToArray()
        ' Each of the twelve months goes in as month and year, then the range from m(0) to the
        ' last day of this month (first of next month minus a day), the count 12, clinic mode and
        ' clinic 011 at agency 010.
        Dim ds = New WIC.FoodInstruments.FoodInstrumentsManager().GetAverageParticipantsPerFormulaType(
            m(0).Month, m(0).Year, m(1).Month, m(1).Year, m(2).Month, m(2).Year, m(3).Month, m(3).Year, m(4).Month, m(4).Year,
            m(5).Month, m(5).Year, m(6).Month, m(6).Year, m(7).Month, m(7).Year, m(8).Month, m(8).Year, m(9).Month, m(9).Year,
            m(10).Month, m(10).Year, m(11).Month, m(11).Year, m(0), first.AddMonths(1).AddDays(-1), 12, StateOfficeReportEnum.Clinic, "011", "010")
        Dim row = ds.Tables(0).Rows(0)
        ' The twelfth month (this one) counts the shipped formula checks of the month (Ana Rivera's, powder formula 103).
        Assert.Equal("1:1", CStr(row("FIRSTMONTH")) & ":" & CStr(row("TWELVEMONTH")))
    End Sub

    <Fact>
    Public Sub KeptVsMissedCountsTheClinicsAppointments()
        ' A kept appointment two days back.
        Exec("INSERT INTO APPOINTMENT (APPOINTMENTID, AGENCYID, SERVICESITEID, APPOINTMENTDATE, APPOINTMENTTIME, APPOINTMENTTYPEID, STATEWICID, APPOINTMENTKEPT) VALUES (57, '010', '011', '{0:yyyy-MM-dd}', '0900', 1, '20000057', 'Y')", Today.AddDays(-2))
        ' A missed one the same day, half an hour later.
        Exec("INSERT INTO APPOINTMENT (APPOINTMENTID, AGENCYID, SERVICESITEID, APPOINTMENTDATE, APPOINTMENTTIME, APPOINTMENTTYPEID, STATEWICID, APPOINTMENTKEPT) VALUES (58, '010', '011', '{0:yyyy-MM-dd}', '0930', 1, '20000058', 'N')", Today.AddDays(-2))
        ' The range is passed latest date first: today, then a week back.
        Dim items = New WIC.Calendar.CalendarManager().GetKeptVsMissedAppointmentList(Today, Today.AddDays(-7), "011", "010").Cast(Of WIC.Calendar.KeptVsMissedAppointmentsListItem)()
        ' One row for the clinic: one kept, one missed.
        Assert.Equal({"1:1"}, items.Select(Function(i) i.AppointmentKept & ":" & i.AppointmentMissed))
    End Sub

    <Fact>
    Public Sub HighRiskListsTheNewHighRiskParticipantWithHerNextAppointmentAndTheStateSummaryCountsHer()
        AddHousehold("10000059")
        AddMember("20000059", "10000059", "Lu", Today.AddYears(-30), "P", 59, Today.AddMonths(6))
        ' A high-risk certification starting today, running six months, at agency 010, clinic 011.
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, HIGHRISK, AGENCYID, SERVICESITEID) VALUES (59, '20000059', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', 'Y', '010', '011')", Today, Today.AddMonths(6))
        ' Her appointment three days ahead is what makes WithAppointment read Y.
        Exec("INSERT INTO APPOINTMENT (APPOINTMENTID, AGENCYID, SERVICESITEID, APPOINTMENTDATE, APPOINTMENTTIME, APPOINTMENTTYPEID, STATEWICID) VALUES (59, '010', '011', '{0:yyyy-MM-dd}', '0900', 1, '20000059')", Today.AddDays(3))
        Dim items = New WIC.Participant.ParticipantManager().GetHighRiskParticipants("010", "011", Today.Month, Today.Year, StateOfficeReportEnum.Clinic).Cast(Of WIC.Participant.ParticipantHighRiskListItem)()
        Assert.Equal({"20000059:Y"}, items.Select(Function(i) i.StateWicID & ":" & i.WithAppointment))
        ' The state summary is asked with no agency; clinic 011 shows her as one participant with
        ' an appointment and none without.
        Dim summary = New WIC.Participant.ParticipantManager().GetHighRiskParticipantsSummary("", "011", Today.Month, Today.Year, StateOfficeReportEnum.State).Cast(Of WIC.Participant.ParticipantsHighRiskSummaryItem)()
        Assert.Equal({"011:0:1"}, summary.Select(Function(i) i.ClinicID & ":" & i.ParticipantsWithoutAppointment & ":" & i.ParticipantsWithAppointment))
    End Sub

    <Fact>
    Public Sub HighRiskSummaryByClinicCountsOnlyTheChosenClinic()
        ' Certified two months back, the month the summary is then asked for.
        Dim certified = Today.AddMonths(-2)
        AddHousehold("10000065")
        AddMember("20000065", "10000065", "Mia", Today.AddYears(-30), "P", 65, Today.AddMonths(6))
        AddMember("20000066", "10000065", "Noa", Today.AddYears(-31), "P", 66, Today.AddMonths(6))
        ' Moves 20000066 to clinic 012 on MEMBER, while both certifications below name clinic 011.
        Exec("UPDATE MEMBER SET SERVICESITEID = '012' WHERE STATEWICID = '20000066'")
        For Each id In {65, 66}
            ' '200000{0}' turns 65 and 66 into 20000065 and 20000066.
            Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, HIGHRISK, AGENCYID, SERVICESITEID) VALUES ({0}, '200000{0}', '{1:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '{2:yyyy-MM-dd}', 'Y', '010', '011')", id, certified, Today.AddMonths(6))
        Next
        ' By clinic 012 the expected row counts only 20000066, whose member row sits at 012, so
        ' the member's clinic decides rather than the certification's; she has no appointment.
        Dim summary = New WIC.Participant.ParticipantManager().GetHighRiskParticipantsSummary("010", "012", certified.Month, certified.Year, StateOfficeReportEnum.ByClinic).Cast(Of WIC.Participant.ParticipantsHighRiskSummaryItem)()
        Assert.Equal({"012:1:0"}, summary.Select(Function(i) i.ClinicID & ":" & i.ParticipantsWithoutAppointment & ":" & i.ParticipantsWithAppointment))
    End Sub

    <Fact>
    Public Sub PeerCounselorContactReportsListTheUncontactedMotherAndCountThePregnancyMonths()
        AddHousehold("10000061")
        AddMember("20000061", "10000061", "Mae", Today.AddYears(-25), "B")
        AddMember("20000062", "10000061", "Nia", Today.AddYears(-26), "B")
        AddMember("20000063", "10000061", "Ola", Today.AddYears(-27), "P")
        Exec("INSERT INTO BFCOUNSELOR (BFCOUNSELORID, LASTNAME, FIRSTNAME) VALUES (61, 'Park', 'Rae')")
        For Each wicId In {"20000061", "20000062"}
            ' Both delivered 20 days ago; POSTPARTUMID is the WIC ID mod 1000, so 20000061 gives
            ' 61 and 20000062 gives 62.
            Exec("INSERT INTO POSTPARTUM (POSTPARTUMID, STATEWICID, ACTDELIVDATE) VALUES ({0}, '{1}', '{2:yyyy-MM-dd}')", CInt(wicId) Mod 1000, wicId, Today.AddDays(-20))
        Next
        ' Pregnancy recorded 100 days ago, delivery expected in 60 days.
        Exec("INSERT INTO PREGNANCY (PREGNANCYID, STATEWICID, PREGRCDDATE, EXPDELIVDATE) VALUES (63, '20000063', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}')", Today.AddDays(-100), Today.AddDays(60))
        ' Member and days from today for each counselor contact: 30 and 5 days back for the two
        ' mothers, 40 and 1 day back for the pregnant member.
        Dim contacts = {("20000061", -30), ("20000062", -5), ("20000063", -40), ("20000063", -1)}
        For i = 0 To contacts.Length - 1
            ' Contact IDs run 61 to 64 in array order.
            Exec("INSERT INTO BFCOUNSELORCONTACT (BFCOUNSELORCONTACTID, STATEWICID, CONTACTDATE, BFCOUNSELORID, REFERRED) VALUES ({0}, '{1}', '{2:yyyy-MM-dd}', 61, 'N')", 61 + i, contacts(i).Item1, Today.AddDays(contacts(i).Item2))
        Next
        Dim pending As New WIC.Breastfeeding.dsPCContactPending
        ' From a fixed start through tomorrow; this procedure takes clinic keys as agency and
        ' clinic joined (010 and 011 give 010011), unlike the plain clinic list the frequency
        ' report takes.
        WIC.ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet(pending, "dbo.GetPCContactPendingBf", {
            New String() {"@startDate", CStr(SqlDbType.Date), "", "2026-01-01"},
            New String() {"@expireDate", CStr(SqlDbType.Date), "", Today.AddDays(1).ToString("yyyy-MM-dd")},
            New String() {"@granteeId", CStr(SqlDbType.Int), "", "0"},
            New String() {"@agencyId", CStr(SqlDbType.VarChar), "3", "010"},
            New String() {"@clinicKeyList", CStr(SqlDbType.VarChar), "8000", "010011"},
            New String() {"@hasNoContacts", CStr(SqlDbType.Bit), "", "True"}})
        ' 20000061, last contacted 30 days ago, is pending; 20000062, contacted 5 days ago, is
        ' not.
        Assert.Equal({"20000061"}, pending.Topic.Select(Function(r) r.StateWicId).Where(Function(id) id.StartsWith("2000006")))
        Dim freq As New WIC.Breastfeeding.dsPCContactFreqPn
        ' Today to 90 days ahead, which covers the expected delivery in 60 days.
        WIC.ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet(freq, "dbo.GetPCContactFreqPn", {
            New String() {"@startDate", CStr(SqlDbType.Date), "", Today.ToString("yyyy-MM-dd")},
            New String() {"@expireDate", CStr(SqlDbType.Date), "", Today.AddDays(90).ToString("yyyy-MM-dd")},
            New String() {"@granteeId", CStr(SqlDbType.Int), "", "0"},
            New String() {"@agencyId", CStr(SqlDbType.VarChar), "3", "010"},
            New String() {"@clinicIdList", CStr(SqlDbType.VarChar), "8000", "011"}})
        Dim row = freq.Pregnancy.Single(Function(r) r.StateWicId = "20000063")
        ' Her two contacts, 40 days and 1 day back, are expected one in each month column read,
        ' for a total of 2.
        Assert.Equal("1:1:2", row.ContactsM6 & ":" & row.ContactsM8 & ":" & row.ContactsTotal)
    End Sub

    <Fact>
    Public Sub BreastfeedingDurationByStateAndByAgencyListsTheBreastfedInfant()
        AddHousehold("10000083")
        AddMember("20000083", "10000083", "Ivy", Today.AddMonths(-3), "I")
        Exec("INSERT INTO CHILD (STATEWICID, EVERBREASTFED, CURRENTLYBREASTFED, BFINFORMATIONDATE) VALUES ('20000083', 'Y', 'Y', '{0:yyyy-MM-dd}')", Today)
        ' Run once with no agency and once with 010; both runs must list the infant at 010 and
        ' 011.
        For Each agencyId In {"", "010"}
            Dim ds As New WIC.Participant.dsBFDurationIsBF
            WIC.ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet(ds, "dbo.BFDurationIsBF", {
                New String() {"@startDate", CStr(SqlDbType.Date), "", Today.ToString("yyyy-MM-dd")},
                New String() {"@expireDate", CStr(SqlDbType.Date), "", Today.AddDays(1).ToString("yyyy-MM-dd")},
                New String() {"@granteeId", CStr(SqlDbType.Int), "", "0"},
                New String() {"@agencyId", CStr(SqlDbType.VarChar), "3", agencyId},
                New String() {"@clinicKeyList", CStr(SqlDbType.VarChar), "8000", ""}})
            ' Read through the untyped Member table by column name.
            Assert.Equal({"010:011"}, ds.Tables("Member").Rows.Cast(Of DataRow).Where(Function(r) CStr(r("StateWicId")) = "20000083").Select(Function(r) r("AgencyId") & ":" & r("ClinicId")))
        Next
    End Sub

    <Fact>
    Public Sub EbtShoppingListSumsTheHouseholdsCurrentBenefitsByCategory()
        AddHousehold("10000071")
        AddMember("20000071", "10000071", "Vi", Today.AddYears(-25), "B")
        ' Benefits usable from today for 20 days, so they are current.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, ISSUEDDATE, FIRSTUSEDATE, LASTUSEDATE) VALUES (71, '20000071', '010', '011', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}')", Today, Today.AddDays(20))
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID) VALUES (71, 71)")
        ' One item of distribution item 201, quantity 2.
        Exec("INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY) VALUES (71, 201, 2)")
        ' Ties the set to EBT issuance 71.
        Exec("INSERT INTO EBTISSUANCECROSSREF (EBTISSUANCENBR, FOODINSTRUMENTSETID) VALUES (71, 71)")
        Dim ds As New WIC.FoodInstruments.dsEBTIssuance
        ' The procedure is named without a schema; its two text parameters go as NVarChar of size
        ' 20, the household given and the member left empty.
        WIC.ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet(ds, "GetEbtIssuance", {
            New String() {"@participantHouseholdId", CStr(SqlDbType.NVarChar), "20", "10000071"},
            New String() {"@participantWicId", CStr(SqlDbType.NVarChar), "20", ""}})
        ' The aggregated row for the member sums to 2.
        Assert.Equal({"20000071:2"}, ds.Aggregated.Select(Function(r) r.StateWICID & ":" & r.Qty))
    End Sub

    <Fact>
    Public Sub RedeemedParticipationCountsEachRedeemingParticipantOnceAMonth()
        ' 20000075 twice in 202611 under programs 0 and 1, both redeemed; 20000076 once in 202612,
        ' not redeemed.
        For Each row In {"202611, '20000075', '0', 'Y'", "202611, '20000075', '1', 'Y'", "202612, '20000076', '0', 'N'"}
            ' Each string fills the first four columns; the remaining values are the same for
            ' every row.
            Exec("INSERT INTO CASELOADCOUNT (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE, RDMDTHISMONTH, AGENCYID, SERVICESITEID, WICSTATUS, RPTEDTHISMONTH) VALUES (" & row & ", '010', '011', 'P', 'Y')")
        Next
        ' December 2026 with False: November counts 20000075 once despite two program rows, and
        ' December counts no one.
        Dim ds = New WIC.CaseloadMgmt.rptdParticipationWicUnDupli(New WIC.CaseloadMgmt.dsrptdParticipationWicUnDupli).LoadRptdParticipationWicUnDuplicated(12, 2026, False)
        Assert.Equal({"1:0"}, ds.rptdParticipationWicUnDupli.Select(Function(r) r.NOVCnt & ":" & r.DECCnt))
        ' With True, 20000076, reported but not redeemed, is counted in December as well.
        ds = New WIC.CaseloadMgmt.rptdParticipationWicUnDupli(New WIC.CaseloadMgmt.dsrptdParticipationWicUnDupli).LoadRptdParticipationWicUnDuplicated(12, 2026, True)
        Assert.Equal({"1:1"}, ds.rptdParticipationWicUnDupli.Select(Function(r) r.NOVCnt & ":" & r.DECCnt))
    End Sub

    <Fact>
    Public Sub ClinicActivityCountsEachMeasureOfTheClinicInItsMonth()
        AddHousehold("10000081")
        AddMember("20000081", "10000081", "Wyn", New Date(2000, 1, 1), "P")
        ' Moved to clinic 012, where every row below is placed.
        Exec("UPDATE MEMBER SET SERVICESITEID = '012' WHERE STATEWICID = '20000081'")
        ' Two certifications: one started in November with no termination, one started on December
        ' 3 and terminated on December 10.
        For Each cert In {(81, "'2025-11-05'", "NULL"), (82, "'2025-12-03'", "'2025-12-10'")}
            Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTTERMDATE, AGENCYID, SERVICESITEID) VALUES ({0}, '20000081', {1}, {2}, '010', '012')", cert.Item1, cert.Item2, cert.Item3)
        Next
        ' One set issued on December 3, with two instruments.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, ISSUEDDATE) VALUES (81, '20000081', '010', '012', '2025-12-03')")
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID) VALUES (81, 81), (82, 81)")
        Exec("INSERT INTO EDUCATIONCONTACT (STATEWICID, CONTACTDATE, CONTACTMETHOD, CONTACTTYPE) VALUES ('20000081', '2025-12-03', 'I', 'I')")
        ' A transfer out of 012 into 011 on December 10.
        Exec("INSERT INTO TRANSFERHISTORY (STATEWICID, EFFECTIVEDATE, EFFECTIVETIME, FROMAGENCYID, FROMSERVICESITEID, TOAGENCYID, TOSERVICESITEID) VALUES ('20000081', '2025-12-10', '10:00', '010', '012', '010', '011')")
        For Each program In {"0", "1"}
            ' Counted in 202512 under two programs.
            Exec("INSERT INTO CASELOADCOUNT (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE, AGENCYID, SERVICESITEID, RPTEDTHISMONTH) VALUES (202512, '20000081', '{0}', '010', '012', 'Y')", program)
        Next
        ' Loaded for December 2025; NOV and DECC hold the month before and the chosen month.
        Dim ds = New WIC.CaseloadMgmt.ClinicActivity(New WIC.CaseloadMgmt.dsClinicActivity).LoadClinicActivity(12, 2025)
        ' F:0:2 counts the two instruments issued in December, N:1:0 the November certification
        ' and TO:0:1 the transfer out of 012; TI stays 0 at 012 because the transfer goes into
        ' 011.
        Assert.Equal({"F:0:2", "N:1:0", "S:0:1", "E:0:1", "T:0:1", "TI:0:0", "TO:0:1", "A:0:1"},
                     ds.ClinicActivity.Where(Function(r) r.SERVICESITEID = "012").Select(Function(r) r.FLAG & ":" & r.NOV & ":" & r.DECC))
        ' The state totals still count that transfer in, made at clinic 011.
        Assert.Equal(1, ds.StateClinicActivity(0).TIDec)
    End Sub

    <Fact>
    Public Sub StaffActivityCountsTheUsersWorkInTheMonthForTheClinicAndStatewide()
        AddHousehold("10000091")
        AddMember("20000091", "10000091", "Uma", New Date(2023, 1, 1), "C")
        ' Two education contacts by clinic1; only the first falls in March 2025.
        For Each contact In {"2025-03-04", "2025-04-01"}
            Exec("INSERT INTO EDUCATIONCONTACT (STATEWICID, CONTACTDATE, CONTACTMETHOD, CONTACTTYPE, CREATEUSERID) VALUES ('20000091', '{0}', 'I', 'I', 'clinic1')", contact)
        Next
        ' One certification by clinic1 on March 4.
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, AGENCYID, SERVICESITEID, CREATEUSERID) VALUES (91, '20000091', '2025-03-04', '010', '011', 'clinic1')")
        Dim manager As New WIC.Participant.ParticipantManager()
        ' Each run pairs a report mode with its expected row; statewide, ServiceSiteId comes back
        ' empty.
        For Each run In {(StateOfficeReportEnum.SELECTEDCLINIC, "clinic1:011:1:1"), (StateOfficeReportEnum.STATE, "clinic1::1:1")}
            ' March 2025 for clinic 011 at agency 010: one contact and one certification, the
            ' April contact left out.
            Dim rows = manager.GetStaffActivityReportData(3, 2025, run.Item1, "011", "010").Tables("StaffActivity_ttx").Rows.Cast(Of DataRow)()
            Assert.Equal({run.Item2}, rows.Select(Function(r) r("UserId") & ":" & r("ServiceSiteId") & ":" & r("NUTRITIONEDUCATIONCONTACT") & ":" & r("CERTSDONE")))
        Next
    End Sub

    <Fact>
    Public Sub BreastfeedingSummaryCountsTheClinicsInfantsAndTheBreastfedShares()
        AddHousehold("10000092")
        ' Two infants in one household: one breastfed with amount 1, one not with amount 4.
        For Each infant In {("20000092", "Y", "1"), ("20000093", "N", "4")}
            AddMember(infant.Item1, "10000092", "Ivy", New Date(2025, 1, 10), "I")
            ' Both given a certification start of 2025-02-01.
            Exec("UPDATE MEMBER SET CERTSTARTDATE = '2025-02-01' WHERE STATEWICID = '{0}'", infant.Item1)
            Exec("INSERT INTO CHILD (STATEWICID, CURRENTLYBREASTFED, AMOUNTBREASTFEEDING) VALUES ('{0}', '{1}', '{2}')", infant.Item1, infant.Item2, infant.Item3)
        Next
        Dim items = New WIC.Breastfeeding.BreastFeedingManager().GetBFSummaryReportItems("010", "011", 3, 2025, StateOfficeReportEnum.SelectClinic)
        ' 2 infants, 1 breastfed, 1 exclusively: 1/2 gives 50 percent of all infants exclusive,
        ' 1/1 gives 100 percent of breastfed ones exclusive, and 1/2 gives 50 percent breastfed.
        Assert.Equal({"011:2:1:1:50:100:50"}, items.Cast(Of WIC.Breastfeeding.BFSummaryListItem)().Select(Function(i) i.ClinicId & ":" & i.TotalInfants & ":" & i.TotalBFInfants & ":" &
            i.TotalExclusivelyBFInfants & ":" & i.InfantsExclusivelyBreastfedPercent & ":" & i.BFInfantsExclusivelyBreastfedPercent & ":" & i.BFInfantsPercent))
    End Sub

    <Fact>
    Public Sub TheStateOfficeMonthReportsCountTheMonthsSetsInstrumentsAndCertifications()
        AddHousehold("10000101")
        AddMember("20000101", "10000101", "Greta", New Date(1998, 4, 2), "B", 101, New Date(2026, 3, 31))
        Exec("INSERT INTO POSTPARTUM (POSTPARTUMID, STATEWICID, ONWICDURINGPREGNANCY) VALUES (101, '20000101', 'Y')")
        ' October 2025 to March 2026 at priority 2, linked to the postpartum record marked as on
        ' WIC during pregnancy.
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, POSTPARTUMID, AGENCYID, SERVICESITEID, CERTWICSTATUS) VALUES (101, '20000101', '2025-10-01', '2026-03-31', '2', 101, '010', '011', 'B')")
        ' Issued October 2 for participation month 202510.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, PRIORITY, ISSUEDDATE, PARTICIPATIONDATE) VALUES (101, '20000101', '010', '011', 'B', '2', '2025-10-02', 202510)")
        ' 101 obligated 10 and paid 12.50; 102 obligated 9 and unpaid; 103 paid 5 but in no set.
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, FOODINSTRUMENTTYPE, OBLIGATIONAMT, PAIDAMT, PAIDDATE) VALUES (101, 101, 'X0000101', 'T1', 10, 12.5, '2025-10-15'), (102, 101, 'X0000102', 'T2', 9, NULL, NULL), (103, NULL, 'X0000103', 'T3', NULL, 5, '2025-10-20')")

        ' Only the set's instruments count: T1 issued and redeemed for 12.50, T2 issued and not
        ' redeemed; T3 is absent, having no issuance.
        Dim redemption = New WIC.CaseloadMgmt.FIRedemption(New WIC.CaseloadMgmt.dsFIRedemption).LoadFIRedemption("011", "010", 1, 10, 2025, "B").FIRedemption
        Assert.Equal({"T1:1:1:12.50", "T2:1:0:0.00"}, redemption.Select(Function(r) r.FOODINSTRUMENTTYPE & ":" & r.NoChecksISSued & ":" & r.NOChecksRedeemed & ":" & r.AmountRedeemed.ToString("0.00")))
        Dim comparison = New WIC.CaseloadMgmt.CompPrenatalPostpartumCert(New WIC.CaseloadMgmt.dsComPrenatalPostpartumCert).LoadComPrenatalPostpartumCert(1, "010", "202510", "202510").ComPrenatalPostpartumCert.Single()
        ' 1 total, 1 on WIC during pregnancy: 1/1 gives 100.00 percent.
        Assert.Equal("1:1:100.00", comparison.TOTAL & ":" & comparison.BF_WIC & ":" & comparison.BF_WICPct.ToString("0.00"))
        Assert.Equal(1, New WIC.FoodInstruments.InitAndClosoutParticipation("202510").LoadData().dtInitAndCloseoutParticipation.Single().MembersToday)
        ' Only 101 is over: paid 12.50 against 10 obligated gives 2.5.
        Assert.Equal({"X0000101:2.5"}, New WIC.FoodInstruments.OverpricedChecks(New Date(2025, 10, 1), New Date(2025, 10, 31)).LoadData().dtOverpricedChecks.Select(Function(r) r.SerialNo & ":" & r.AmtOver))
        Dim bank = New WIC.FoodInstruments.BankReconciliation(New Date(2025, 10, 1), New Date(2025, 10, 31), True).LoadData().BankReconciliationControl.Single()
        ' Paid total is 12.50 + 5 = 17.5 over the two paid instruments.
        Assert.Equal("17.5:2", bank.PaidTotal & ":" & bank.PaidCount)
        ' 103, paid without a set, is the one check with no issuance information.
        Assert.Equal({"X0000103"}, New WIC.FoodInstruments.FoodInstrumentsManager().GetListOfPaidItemsWithoutIssuanceMN(10, 2025).dsPaidWithoutIssuance.Select(Function(r) r.SerialNo))
        Assert.Equal({"B:1"}, New WIC.CaseloadMgmt.ReportedParticipationVersusCaseloadAssigned(New WIC.CaseloadMgmt.dsRptdParticipationVersusCaseloadAssigned).LoadRptdParticipationVersusCaseloadAssigned(10, 2025) _
            .RptdParticipationVersusCaseloadAssigned.Select(Function(r) r.WICSTATUS & ":" & r.RPTDPARTIC))
        ' Run with enrollment on and off; either way the priority 2 row shows one B participant in
        ' October and none in November.
        For Each enrollment In {True, False}
            Dim caseload = New WIC.CaseloadMgmt.CaseloadAssignedCompEnroll(New WIC.CaseloadMgmt.dsCaseloadAssignedComparisonEnroll).LoadCaseloadAssignedComparisonEnroll(10, 2025, "", enrollment)
            Assert.Equal({"2:B:1:0"}, caseload.CaseloadAssignedCompEnroll.Where(Function(r) r.PRIORITY = "2").Select(Function(r) r.PRIORITY & ":" & r.WICSTATUS & ":" & r.OCT & ":" & r.NOV))
        Next
    End Sub

    <Fact>
    Public Sub SummaryStatisticsSupplementalCountsTheMonthsParticipantsByAdjunctiveItemAndRiskFactor()
        AddHousehold("10000111")
        AddMember("20000111", "10000111", "Cal", New Date(2023, 8, 1), "C")
        AddMember("20000112", "10000111", "Pia", New Date(1990, 5, 1), "P")
        ' Member, certification ID, status and risk factor ID for each of the two members.
        For Each m In {("20000111", 111, "C", "201"), ("20000112", 112, "P", "331")}
            ' Certified September 2025 to February 2026, which covers November 2025.
            Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTEFFECTIVEDATE, CERTENDDATE, AGENCYID, SERVICESITEID, CERTWICSTATUS) VALUES ({1}, '{0}', '2025-09-01', '2026-02-28', '010', '011', '{2}')", m.Item1, m.Item2, m.Item3)
            Exec("INSERT INTO RISKFACTOR (CERTIFICATIONID, RISKFACTORID, WICSTATUS, AGECATEGORYID) VALUES ({0}, '{1}', '{2}', '1')", m.Item2, m.Item4, m.Item3)
            Exec("INSERT INTO CASELOADCOUNTENROLLMENT (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE, AGENCYID, SERVICESITEID, WICSTATUS) VALUES (202511, '{0}', '0', '010', '011', '{1}')", m.Item1, m.Item3)
            Exec("INSERT INTO CASELOADCOUNT (PARTICIPATIONCYM, STATEWICID, PROGRAMCODE, AGENCYID, SERVICESITEID) VALUES (202511, '{0}', '0', '010', '011')", m.Item1)
        Next
        ' Two adjunctive screenings for 20000112, in January and September 2025; her DPE count is
        ' expected to be 1.
        Exec("INSERT INTO IncomeContactAdjunctiveItem (STATEWICID, SCREENDATE, ADJUNCTIVEID) VALUES ('20000112', '2025-01-02', 2), ('20000112', '2025-09-01', 3)")
        ' Month 202511 by agency, as invoked from the menu.
        Dim report As New WIC.CaseloadMgmt.SupplementalStatisticsSummary With {.SelectedYearMonth = "202511", .InvokedFrom = InvokedFromTypeEnum.FromMenu, .ReportBy = StateOfficeReportEnum.ByAgency}
        ' Sets the section on the shared report and returns its rows; each call overwrites
        ' ReportSection, so the three asserts read the three sections in turn.
        Dim section = Function(s As WIC.CaseloadMgmt.SupplementalStatisticsSummary.SumStatSecNameEnum)
                          report.ReportSection = s
                          ' GetReportData is called on the report, then again on what it returns.
                          Return report.GetReportData().GetReportData().Tables("SummaryStatisticsSupplemental").Rows.Cast(Of DataRow)()
                      End Function
        ' Only the clinic total row is kept.
        Assert.Equal({"ClinicTotal:011:Pregnant:Medicaid:1"}, section(WIC.CaseloadMgmt.SupplementalStatisticsSummary.SumStatSecNameEnum.DPEProfile) _
            .Where(Function(r) r("RecordID") = "ClinicTotal").Select(Function(r) r("RecordID") & ":" & r("LocalClinicID") & ":" & r("WICStatusDesc") & ":" & r("DPENAME") & ":" & r("DPECount")))
        ' Risk 0 rows are dropped; the child, born August 2023, is 27 months old in November 2025
        ' and so falls in the 24-to-30-month column.
        Assert.Equal({"201:1:1"}, section(WIC.CaseloadMgmt.SupplementalStatisticsSummary.SumStatSecNameEnum.ICRisk) _
            .Where(Function(r) r("LocalClinicID") = "011" AndAlso r("RiskFactor") <> "0").Select(Function(r) r("RiskFactor") & ":" & r("Age24To30Months") & ":" & r("Child25Count")))
        ' Clinic 011 rows and the state distinct totals are kept, then risk 0 rows are dropped
        ' except the state row (clinic ZZ): 331 with one pregnant count, and a state total of 1.
        Assert.Equal({"331:1:0", "0:0:1"}, section(WIC.CaseloadMgmt.SupplementalStatisticsSummary.SumStatSecNameEnum.WomenRisk) _
            .Where(Function(r) r("LocalClinicID") = "011" OrElse r("RiskFactorDesc") = "STATE DISTINCT TOTALS") _
            .Where(Function(r) r("RiskFactor") <> "0" OrElse r("LocalClinicID") = "ZZ").Select(Function(r) r("RiskFactor") & ":" & r("PregCount") & ":" & r("ReportTotal")))
    End Sub

    ''' <summary>The report dialog with class dates, labels and Excel output (062 frmReportDialogClsDtLblsExcePlusOutput): the
    ''' report name its caller gives is the dialog's title.</summary>
    <Fact>
    Public Sub TheClassDatesAndLabelsDialogIsTitledWithTheReportNameItIsGiven()
        ' Show is called before reading Text, so the title is checked once the form has loaded.
        Using dialog As New WIC.Windows.Participant.frmReportDialogClsDtLblsExcePlusOutput()
            dialog.ReportName = "Class Attendance Labels"
            dialog.Show()

            Assert.Equal("Class Attendance Labels", dialog.Text)
        End Using
    End Sub

    ''' <summary>Infant Formula Issued by Age (062 frmReportDialogOneMonthYearWithExcel) by clinic, saved to a file: the report
    ''' holds the row of the agency and clinic chosen.</summary>
    <Fact>
    Public Sub TheInfantFormulaIssuedByAgeReportHoldsTheChosenClinicsRow()
        ' A fresh GUID name in the temp folder, so each run writes its own file.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "wic-infantformula-" & Guid.NewGuid().ToString("N") & ".xls")
        ' The dialog finds its report below its base folder, which it takes with a closing separator as a program's has it.
        Dim setup As AppDomainSetup = If(Type.GetType("Mono.Runtime") Is Nothing, Nothing, CType(GetType(AppDomain).GetProperty("SetupInformationNoCopy", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(AppDomain.CurrentDomain), AppDomainSetup))
        Dim hostBase As String = AppDomain.CurrentDomain.BaseDirectory
        Try
            ' Trims any trailing separator and adds exactly one, so /tmp/bin and /tmp/bin/ both
            ' become /tmp/bin/.
            If setup IsNot Nothing Then setup.ApplicationBase = hostBase.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
            ' A Windows Forms timer ticks on the UI thread, so it keeps firing every 200 ms while
            ' a modal dialog's loop blocks the test.
            Using dialog As New WIC.Windows.Participant.frmReportDialogOneMonthYearWithExcel(), user As New System.Windows.Forms.Timer With {.Interval = 200}
                ' The Save As dialog answered as the user does: the file's name typed, Save; any message closed.
                AddHandler user.Tick, Sub()
                                          ' ToArray copies the open modal forms first, because
                                          ' closing one changes OpenForms during the loop.
                                          For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Modal).ToArray()
                                              If box.Text <> "Save As" Then box.Close() : Continue For
                                              ' The empty combo box is taken as the file name box;
                                              ' Single throws if the dialog has none or more than
                                              ' one.
                                              box.Controls.OfType(Of System.Windows.Forms.ComboBox)().Single(Function(c) c.Text = "").Text = file
                                              box.Controls.OfType(Of System.Windows.Forms.Button)().Single(Function(b) b.Text = "Save").PerformClick()
                                          Next
                                      End Sub
                user.Start()
                dialog.Show()
                CType(dialog.Controls.Find("cboAgencies", True).Single(), System.Windows.Forms.ComboBox).SelectedValue = "010"
                CType(dialog.Controls.Find("cboClinic", True).Single(), System.Windows.Forms.ComboBox).SelectedValue = "012"
                CType(dialog.Controls.Find("cboMonth", True).Single(), System.Windows.Forms.ComboBox).SelectedIndex = 10
                CType(dialog.Controls.Find("rdoSaveAsPDF", True).Single(), System.Windows.Forms.RadioButton).Checked = True
                ' btnOk_Click is non-public, so it is invoked by reflection with a null sender.
                dialog.GetType().GetMethod("btnOk_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(dialog, {Nothing, EventArgs.Empty})
            End Using
        Finally
            ' Restores the base directory as first read, whatever happened in the dialog.
            If setup IsNot Nothing Then setup.ApplicationBase = hostBase
        End Try

        ' The name of the chosen clinic 012 must appear in the file's text.
        Assert.Contains("North Clinic", IO.File.ReadAllText(file))
        ' Reached only when the assertion passes.
        IO.File.Delete(file)
    End Sub

End Class
