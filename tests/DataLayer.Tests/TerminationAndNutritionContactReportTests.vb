''' <summary>
''' The state office report list on data with rows: Monthly Termination (Detail) reads V_MONTHLY_TERMINATION_DETAIL
''' and Nutrition Education Contacts V_NUTRITION_CONTACTS (044 CaseLoadManager), views over the certifications and the
''' education contacts.
''' </summary>
Public Class TerminationAndNutritionContactReportTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        ' The xUnit class fixture gives every test in this class the same StandInServer, which is
        ' handed on to the base class.
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub MonthlyTerminationDetailListsTheMonthsTerminatedCertifications()
        AddHousehold("10005101")
        AddMember("20005101", "10005101", "Ada", New Date(1998, 3, 1), "P")
        AddMember("20005102", "10005101", "Bea", New Date(1999, 4, 1), "P")
        ' Only Ada's termination date of 2026-11-05 falls in November 2026. Bea's date of
        ' 2026-10-30 is in October, so she must not be listed.
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTENDDATE, CERTTERMDATE, CERTTERMREASON, AGENCYID, SERVICESITEID, CERTWICSTATUS) VALUES (5101, '20005101', '2026-06-01', '2026-12-31', '2026-11-05', '1', '010', '011', 'P'), (5102, '20005102', '2026-06-01', '2026-12-31', '2026-10-30', '2', '010', '011', 'P')")

        Dim items = New WIC.CaseloadMgmt.CaseLoadManager().GetMonthlyTerminationDetailItems("010", "011", 11, 2026).Cast(Of WIC.CaseloadMgmt.MonthlyTerminationDetailListItem)()
        ' One expected string joins each row's fields, so a single comparison checks which rows
        ' come back and their reason text, month and clinic.
        Assert.Equal({"20005101:Ada:Moved:202611:Central Clinic"}, items.Select(Function(i) i.StateWicId & ":" & i.FirstName & ":" & i.TermReasonDescription & ":" & i.ReportedCYM & ":" & i.ClinicName))
    End Sub

    <Fact>
    Public Sub NutritionEducationContactsCountTheHalfYearsContactsByTypeAndTrimester()
        AddHousehold("10005111")
        AddMember("20005111", "10005111", "Cleo", New Date(1997, 5, 1), "P")
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTENDDATE, AGENCYID, SERVICESITEID, CERTWICSTATUS) VALUES (5111, '20005111', '2026-03-01', '2026-05-31', '010', '011', 'P')")
        Exec("INSERT INTO PREGNANCY (PREGNANCYID, STATEWICID, PREGRCDDATE, LMPSTART) VALUES (5111, '20005111', '2026-03-01', '2026-01-01')")
        ' The contacts on 2026-04-10 and 2026-05-20 fall about 14 and 20 weeks after the LMP of
        ' 2026-01-01. Both are expected under the second trimester.
        Exec("INSERT INTO EDUCATIONCONTACT (STATEWICID, CONTACTDATE, CONTACTMETHOD, CONTACTTYPE, CERTSTARTDATE, WICSTATUS) VALUES ('20005111', '2026-04-10', '1', '1', '2026-03-01', 'P'), ('20005111', '2026-05-20', '2', '2', '2026-03-01', 'P')")

        ' The two codes are passed in the opposite order to the termination call above.
        Dim items = New WIC.CaseloadMgmt.CaseLoadManager().GetNutritionContactReportItems("011", "010", 9, 2026).Cast(Of WIC.CaseloadMgmt.NutritionContactReportListItem)()
        ' The call does not fix the order of its rows, so the joined strings are sorted before
        ' they are compared.
        Assert.Equal({"Group class:0:1:0", "Individual:0:1:0"}, items.Select(Function(i) i.EducationContactType & ":" & i.CountPrenatalWomenTrimester1 & ":" & i.CountPrenatalWomenTrimester2 & ":" & i.CountPrenatalWomenTrimester3).OrderBy(Function(s) s))
    End Sub
End Class
