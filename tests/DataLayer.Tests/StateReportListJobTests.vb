''' <summary>
''' P8 the state office report list: the reports that stopped on a missing procedure or query-text view, through
''' the managers the services stand-in hands their operations to: Medical Prescription / Special Formula and their
''' expiration-date reports (uspReportGetMedicalPrescriptions, ...RxExpiration), Nutritional Risk Factors at Certification by
''' Category, Unduplicated Reported Participation - BF Amt and Ethnicity/Race, and the reports whose SQL is the text of a
''' view (Number of Participants Issued Food Instruments, Goal Setting, Voided/Stolen/Lost and Cashed Exceptions, FI Type
''' Reference).
''' </summary>
Public Class StateReportListJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    ''' <summary>
    ''' The fixture is handed to ClinicJobTestBase as in the other report tests.
    ''' </summary>
    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>An infant and a child at 010/011 of the race and ethnicity given, each with a benefit set of December 2026.</summary>
    Private Sub AddInfantAndChild(baseId As Integer, Optional infantRace As String = "200", Optional childRace As String = "1")
        ' Ids come from baseId. For baseId 301 the household is 10000301, the infant 20000301 and
        ' the child 20000302.
        AddHousehold(CStr(10000000 + baseId))
        AddMember(CStr(20000000 + baseId), CStr(10000000 + baseId), "Ivy", New Date(2026, 9, 1), "I", baseId, New Date(2027, 8, 31))
        AddMember(CStr(20000001 + baseId), CStr(10000000 + baseId), "Carl", New Date(2024, 10, 1), "C", baseId + 1, New Date(2027, 5, 31))
        ' Exec fills the {n} placeholders from the arguments that follow. The race codes are set
        ' after AddMember, so every test shares one member shape and only the race differs.
        Exec("UPDATE MEMBER SET RACEETHNICITY = '{0}' WHERE STATEWICID = '{1}'", infantRace, 20000000 + baseId)
        Exec("UPDATE MEMBER SET RACEETHNICITY = '{0}' WHERE STATEWICID = '{1}'", childRace, 20000001 + baseId)
        ' Set ids are baseId for the infant (status I, priority 1, AMOUNTBREASTFED '1') and baseId
        ' + 1 for the child (status C, priority 3, no amount). Both are for 202612.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, PRIORITY, AMOUNTBREASTFED, ISSUEDDATE, PARTICIPATIONDATE) VALUES ({0}, '{1}', '010', '011', 'I', '1', '1', '2026-12-01', 202612), ({2}, '{3}', '010', '011', 'C', '3', NULL, '2026-12-01', 202612)",
             baseId, 20000000 + baseId, baseId + 1, 20000001 + baseId)
    End Sub

    <Fact>
    Public Sub MedicalPrescriptionReportsCountAndListThePrescriptionsOfTheMonth()
        AddInfantAndChild(301)
        ' Item 301 gets a FOODITEMFORMULA row and 302 none. This difference splits the formula
        ' report from the food report below.
        Exec("INSERT INTO FOODITEM (FOODITEMID, BASEFOODCATEGORYID, DESCRIPTION, ACTIVE, REQUIRESMEDICALRX) VALUES (301, 'A', 'Hypoallergenic formula', 'Y', 'Y'), (302, '1', 'Nutrition drink', 'Y', 'Y')")
        Exec("INSERT INTO FOODITEMFORMULA (FOODITEMFORMULAID, FOODITEMID, FORMULATYPE) VALUES (301, 301, 'N')")
        ' The infant's formula prescription ends 2026-12-20. The child's non-formula prescription
        ' ends 2026-12-15.
        Exec("INSERT INTO FOODPRESCRIPTIONITEM (STATEWICID, PRESCRIPTIONDATE, FOODITEMID, ITEMQUANTITY, SPECIALRXSTART, SPECIALRXEND, PHYSICIANNAME) VALUES ('20000301', '2026-11-10', 301, 9, '2026-11-10', '2026-12-20', 'Dr Hale'), ('20000302', '2026-11-10', 302, 4, '2026-11-10', '2026-12-15', 'Dr Hale')")
        ' Only the infant's prescription has a reason, which the expiration report below is
        ' expected to show as "Food allergy".
        Exec("INSERT INTO FOODPRESCRIPTIONITEMREASON (STATEWICID, PRESCRIPTIONDATE, FOODITEMID, REASONCODE) VALUES ('20000301', '2026-11-10', 301, '2')")
        Dim manager As New WIC.Participant.ParticipantManager()

        ' With the flags True, False and agency filters given, only the formula item is expected,
        ' counted once for the infant.
        Dim formula = manager.GetMedicalPrescriptionsReportData("2026", "12", Nothing, "010", "010,011", True, False).Tables(0)
        Assert.Equal({"Hypoallergenic formula:1:0"}, formula.Rows.Cast(Of DataRow).Select(Function(r) r("Description") & ":" & r("InfantCount") & ":" & r("WomenChildCount")))
        ' With the flags False, True and no agency filters, only the non-formula item is expected,
        ' counted under women and children.
        Dim food = manager.GetMedicalPrescriptionsReportData("2026", "12", Nothing, Nothing, Nothing, False, True).Tables(0)
        Assert.Equal({"Nutrition drink:0:1"}, food.Rows.Cast(Of DataRow).Select(Function(r) r("Description") & ":" & r("InfantCount") & ":" & r("WomenChildCount")))
        ' The window 2026-12-16 to 2026-12-31 takes the infant's end date of 12-20 but not the
        ' child's of 12-15.
        Dim expiring = manager.GetMedicalPrescriptionsRxExpirationReportData(New Date(2026, 12, 16), New Date(2026, 12, 31)).Tables(0)
        Assert.Equal({"20000301:Dr Hale:Food allergy"}, expiring.Rows.Cast(Of DataRow).Select(Function(r) r("STATEWICID") & ":" & r("PhysicianName") & ":" & r("Reason")))
    End Sub

    ''' <summary>
    ''' Subclassing the invoker lets the test set FromDate and ToDate and read the descriptions
    ''' straight from GetReportData.
    ''' </summary>
    Private Class ExpirationReport
        Inherits WIC.Windows.Participant.MedicalPrescriptionExpirationDateInvoker
        Public Sub New(type As CrystalReportTypeEnum)
            MyBase.New(type, Nothing)
        End Sub
        Public Function Items() As String()
            ' December 2025 covers both end dates inserted in the test below, 2025-12-20 and
            ' 2025-12-15.
            FromDate = New Date(2025, 12, 1)
            ToDate = New Date(2025, 12, 31)
            Return GetReportData(Nothing).Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Description"))).ToArray()
        End Function
    End Class

    <Fact>
    Public Sub TheSpecialFormulaExpirationReportListsTheFormulaAndTheNonFormulaReportTheOtherItem()
        ' baseId 361 makes the infant 20000361 and the child 20000362, the ids the prescriptions
        ' below use.
        AddInfantAndChild(361)
        Exec("INSERT INTO FOODITEM (FOODITEMID, BASEFOODCATEGORYID, DESCRIPTION, ACTIVE, REQUIRESMEDICALRX) VALUES (341, 'A', 'Soy formula', 'Y', 'Y'), (342, '1', 'Medical food', 'Y', 'Y')")
        Exec("INSERT INTO FOODITEMFORMULA (FOODITEMFORMULAID, FOODITEMID, FORMULATYPE) VALUES (341, 341, 'N')")
        Exec("INSERT INTO FOODPRESCRIPTIONITEM (STATEWICID, PRESCRIPTIONDATE, FOODITEMID, ITEMQUANTITY, SPECIALRXSTART, SPECIALRXEND, PHYSICIANNAME) VALUES ('20000361', '2025-11-10', 341, 9, '2025-11-10', '2025-12-20', 'Dr Hale'), ('20000362', '2025-11-10', 342, 4, '2025-11-10', '2025-12-15', 'Dr Hale')")

        ' The same data is read under two report types. The formula type should list only the
        ' formula, and the in-state type only the other item. The Where keeps other prescriptions
        ' in the shared data out of the check.
        Assert.Equal({"Soy formula"}, New ExpirationReport(CrystalReportTypeEnum.MedicalPrescriptionExpirationDate).Items().Where(Function(d) d = "Soy formula" OrElse d = "Medical food"))
        Assert.Equal({"Medical food"}, New ExpirationReport(CrystalReportTypeEnum.MedicalPrescriptionExpirationDateInState).Items().Where(Function(d) d = "Soy formula" OrElse d = "Medical food"))
    End Sub

    <Fact>
    Public Sub NutritionalRiskFactorsAtCertificationCountTheQuartersCertificationsByCategory()
        AddInfantAndChild(311)
        ' Both certifications start on 2026-11-10, inside the October–December range asked for
        ' below.
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTENDDATE, AGENCYID, SERVICESITEID, CERTWICSTATUS) VALUES (311, '20000311', '2026-11-10', '2027-08-31', '010', '011', 'I'), (312, '20000312', '2026-11-10', '2027-05-31', '010', '011', 'C')")
        ' The infant's certification has risk 201. The child's has 201 and 401, so the child
        ' report should have one row per risk.
        Exec("INSERT INTO RISKFACTOR (CERTIFICATIONID, RISKFACTORID) VALUES (311, '201'), (312, '201'), (312, '401')")

        ' Agency "010", months 10 to 12 of 2026, status "C". Each risk row is expected to count
        ' the child once in both onethree and OTHER.
        Dim children = New WIC.CaseloadMgmt.CaseLoadManager().LoadNutritionalRiskFactorAtCertByCat("010", 2026, 10, 12, 0, "C").Tables(0)
        Assert.Equal({"201:1:1", "401:1:1"}, children.Rows.Cast(Of DataRow).Select(Function(r) r("RISKFACTORID") & ":" & r("onethree") & ":" & r("OTHER")))
        ' With an empty agency the rows are expected under "Statewide". Risk 201 should count the
        ' infant once, with a HispanicCount of 1 for the default infant race.
        Dim infants = New WIC.CaseloadMgmt.CaseLoadManager().LoadNutritionalRiskFactorAtCertByCat("", 2026, 10, 12, 1, "I").Tables(0)
        Assert.Equal({"Statewide:201:1:1"}, infants.Rows.Cast(Of DataRow).Select(Function(r) r("AgencyName") & ":" & r("RISKFACTORID") & ":" & r("INFANTS") & ":" & r("HispanicCount")))
    End Sub

    <Fact>
    Public Sub UnduplicatedReportedParticipationCountsEachMonthsParticipantsByAmountBreastfedAndRace()
        ' Distinct race codes let the assertions below pick the infant's row and the child's row
        ' apart.
        AddInfantAndChild(321, "203", "204")
        ' An extra November set, 323, gives the infant participation in both November and
        ' December.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, AMOUNTBREASTFED, ISSUEDDATE, PARTICIPATIONDATE) VALUES (323, '20000321', '010', '011', 'I', '1', '2026-11-01', 202611)")
        ' Each set, including the helper's sets 321 and 322, gets one instrument.
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO) VALUES (321, 321, 'U0000321'), (322, 322, 'U0000322'), (323, 323, 'U0000323')")

        Dim ds = New WIC.Participant.ParticipantManager().LoadUnduplicatedReportedParticipantData(WIC.Participant.UnduplicatedReportedParticipants.ReportByEnum.Clinic, "202612", "", "010", "011")
        ' The infant is expected once in November and once in December, under its breastfeeding
        ' description.
        Dim infant = ds.UndupParticipation.Single(Function(r) r.RaceEthnicityCd = "203")
        Assert.Equal("Infant - Fully breastfed:1:1", infant.WICStatusDesc & ":" & infant.NumPartNovember & ":" & infant.NumPartDecember)
        ' The child has only its December set, so it counts in December.
        Assert.Equal(1, ds.UndupParticipation.Single(Function(r) r.RaceEthnicityCd = "204").NumPartDecember)
    End Sub

    <Fact>
    Public Sub TheReportsOverQueryTextViewsReadTheMonthsInstrumentsAndGoals()
        AddInfantAndChild(331)
        ' 331 (infant, QF1) is paid and then voided on 12-10 with reason '1'. 332 (child, QC1) is
        ' paid but reported stolen on 12-03 and never voided.
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, PROGRAMCODE, SERIALNO, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VOIDEDDATE, VOIDREASON, REPORTEDSTOLENDATE) VALUES (331, 331, '0', 'V0000331', 'QF1', 31, '2026-12-05', '2026-12-10', '1', NULL), (332, 332, '0', 'V0000332', 'QC1', 12.25, '2026-12-08', NULL, NULL, '2026-12-03')")
        ' 332 carries two distribution items, 201 and 202, which the FI type reference is expected
        ' to list as its first and second item.
        Exec("INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY, FOODITEMID) VALUES (331, 203, 9, 103), (332, 201, 4, 101), (332, 202, 2, 102)")
        ' The child's goal has result '1'. The infant's goal has no result.
        Exec("INSERT INTO GOALCONTACT (STATEWICID, CONTACTDATE, GOAL, WICSTATUS, GOALRESULT) VALUES ('20000332', '2026-11-20', '1', 'C', '1'), ('20000331', '2026-11-21', '1', 'I', NULL)")

        ' Beth joins household 10000331 with status B.
        AddMember("20000333", "10000331", "Beth", New Date(1995, 5, 5), "B")
        ' Her December and October sets have no ISSUEDDATE. She is expected in December's issued
        ' report with priority 4 and AMOUNTBREASTFED '2'.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, PRIORITY, AMOUNTBREASTFED, PARTICIPATIONDATE) VALUES (333, '20000333', '010', '011', 'B', '4', '2', 202612), (334, '20000333', '010', '011', 'B', '4', '2', 202610)")
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO) VALUES (333, 333, 'W0000333'), (334, 334, 'W0000334')")
        Dim issued = New WIC.CaseloadMgmt.CaseLoadManager().GetParticipantIssuedFI(12, 2026).Tables("ParticipantsIssuedFoodInstruments")
        ' Exactly one row is expected for status B at priority 4.
        Dim woman = issued.Rows.Cast(Of DataRow).Single(Function(r) r("WICStatus").ToString() = "B" AndAlso r("Priority").ToString() = "4")
        Assert.Equal("Partially breastfed:1:0:1", woman("WICSubStatusDesc") & ":" & woman("CL_Count") & ":" & woman("CL1_Count") & ":" & woman("CL2_Count"))
        Dim types = New WIC.FoodInstruments.FoodInstrumentsManager().GetFITypeReferenceByType(12, 2026, True).Cast(Of WIC.FoodInstruments.FITypeReferenceReportListItem)()
        ' Only 332 is QC1 in December, so the count is 1 with items 201 and 202.
        Assert.Equal("1:201:202", types.Where(Function(t) t.FoodInstrumentType = "QC1").Select(Function(t) t.FoodInstrumentCount & ":" & t.DistributionItem01 & ":" & t.DistributionItem02).Single())
        Dim exceptions = New WIC.FoodInstruments.FoodInstrumentsManager().GetCashedExceptionsListItems(12, 2026).Cast(Of WIC.FoodInstruments.CashedExceptionsListItem)()
        ' The voided 331 is expected with flag 1 and its reason. The stolen 332 is expected with
        ' flag 2 and an empty reason. The "V" prefix keeps other serials out of the check.
        Assert.Equal({"V0000331:1:Printed in error", "V0000332:2:"}, exceptions.Where(Function(e) e.SerialNumber.StartsWith("V")).Select(Function(e) e.SerialNumber & ":" & e.VoidStolenFlag & ":" & e.VoidedReason))
        Dim goals = New WIC.CaseloadMgmt.CaseLoadManager().GetGoalSettingReportItems("011", "010", 12, 2026, StateOfficeReportEnum.All).Cast(Of WIC.CaseloadMgmt.GoalSettingListItem)()
        ' Each goal is expected on two rows. Sorting descending fixes the order for the
        ' comparison.
        Assert.Equal({"Offer fruits and vegetables daily:5:1:1", "Offer fruits and vegetables daily:5:1:1", "Breastfeed on demand:4:1:0", "Breastfeed on demand:4:1:0"},
                     goals.Select(Function(g) g.GoalDescription & ":" & g.WicStatus & ":" & g.SetGoalCount & ":" & g.GoalResult1).OrderByDescending(Function(s) s))
    End Sub

    <Fact>
    Public Sub StatewideEducationCountsTheCertificationsEndedInTheHalfYearByEducationContacts()
        AddInfantAndChild(341)
        ' Both certifications end in the half-year ending September 2026: the infant's on 09-15
        ' and the child's on 08-31.
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTENDDATE, AGENCYID, SERVICESITEID, CERTWICSTATUS) VALUES (341, '20000341', '2026-04-10', '2026-09-15', '010', '011', 'I'), (342, '20000342', '2026-04-10', '2026-08-31', '010', '011', 'C')")
        ' The infant has two education contacts during its certification and the child one. The
        ' expected flags are C for the infant and N for the child.
        Exec("INSERT INTO EDUCATIONCONTACT (STATEWICID, CONTACTDATE, CONTACTMETHOD, CONTACTTYPE) VALUES ('20000341', '2026-05-01', '1', '1'), ('20000341', '2026-08-01', '1', '1'), ('20000342', '2026-05-01', '1', '1')")

        Dim items = New WIC.CaseloadMgmt.CaseLoadManager().GetStatewideEducationContacts("010", 9, 2026).Cast(Of WIC.CaseloadMgmt.StatewideEducationContactsListItem)()
        ' Sorting removes any dependence on row order.
        Assert.Equal({"C:N:1", "I:C:1"}, items.Select(Function(i) i.WicStatus & ":" & i.Flag & ":" & i.ParticipantCount).OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub MidCertificationAssessmentsListThoseDueCompletedOrMissedInTheRange()
        AddInfantAndChild(351)
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, AGENCYID, SERVICESITEID, CERTWICSTATUS) VALUES (351, '20000351', '2026-06-10', '2026-06-10', '2027-05-31', '010', '011', 'I'), (352, '20000352', '2026-06-10', '2026-06-10', '2027-05-31', '010', '011', 'C')")
        ' Dates are relative to Today, so the ±10-day range below always holds them. The infant's
        ' assessment is due in 3 days and open. The child's was due 2 days ago and completed that
        ' day.
        Exec("INSERT INTO MIDCERTIFICATION (MidCertificationID, CertificationID, DueDate, CompletedDate) VALUES (351, 351, '{0:yyyy-MM-dd}', NULL), (352, 352, '{1:yyyy-MM-dd}', '{1:yyyy-MM-dd}')", Today.AddDays(3), Today.AddDays(-2))
        Dim manager As New WIC.Participant.ParticipantManager()

        ' With agency, site and status filters and option 0, both assessments are expected.
        Dim all = manager.GetMidCertAssessmentReportData(Today.AddDays(-10), Today.AddDays(10), Nothing, "010", "010,011", "I,C", 0).Tables(0)
        Assert.Equal({"20000351", "20000352"}, all.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("StateWicId"))).OrderBy(Function(s) s))
        ' Option 2 with no filters is expected to return only the completed assessment.
        Dim completed = manager.GetMidCertAssessmentReportData(Today.AddDays(-10), Today.AddDays(10), Nothing, Nothing, Nothing, Nothing, 2).Tables(0)
        Assert.Equal({"20000352"}, completed.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("StateWicId"))))
    End Sub

End Class
