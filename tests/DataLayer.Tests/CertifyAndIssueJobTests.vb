Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Shared.Security

''' <summary>Signed in as clinic1 at agency 010, clinic 011, on a fresh stand-in database, with its rows written directly.</summary>
Public MustInherit Class ClinicJobTestBase
    ''' <summary>
    ''' Protected so subclasses can run their own checking queries against the same database.
    ''' </summary>
    Protected ReadOnly mServer As StandInServer

    Protected Sub New(server As StandInServer)
        mServer = server
        ' Order matters: the database is chosen first. The staff member below is built from
        ' AuthenticationManager's current user, which exists only after the automatic login.
        mServer.UseAsLocalDatabase()
        ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        Dim clinic As New WIC.Security.Location
        clinic.AgencyId = "010"
        clinic.ClinicId = "011"
        ' The staff member has an empty Roles set and the location 010/011.
        ApplicationManager.CurrentStaffMember = WIC.Security.StaffMemberFactory.Create(New AuthenticationManager().CurrentUser, New WIC.Security.Roles, clinic)
    End Sub

    Protected Sub Exec(sql As String, ParamArray args() As Object)
        ' The whole text goes through String.Format even with no args, so any literal brace in sql
        ' must be doubled. The '{0:yyyy-MM-dd}' placeholders are how callers produce date
        ' literals.
        mServer.NewHelper().ExecuteNonQuery(String.Format(sql, args))
    End Sub

    Protected Sub AddHousehold(householdId As String)
        ' Every household gets the same address: county 001, municipality 0001, mailing city
        ' "Capital City".
        Exec("INSERT INTO HOUSEHOLD (HOUSEHOLDID, ADDRESS, STATECD, ZIPCODE, COUNTYCD, LOCALMUNICIPALITYID, LEGALMUNICIPALITYID, HOWHEARDABOUTWIC, MAILADDRESS, MAILCITY, MAILSTATE, MAILZIP, TELEPHONE1, HOUSEHOLDSIZE, LANGUAGE1, LANGUAGEPREFERENCE, HOMELESS, MIGRANT, TANF, FOODSTAMPS, FDPIR, INTERPRETERNEEDED, HOUSEHOLDSMOKING, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ('{0}', '5 Elm Street', 'ZZ', '99002', '001', '0001', '0001', '1', '5 Elm Street', 'Capital City', 'ZZ', '99002', '5555550123', 3, 'E', 'E', 'N', 'N', 'N', 'N', 'N', 'N', 'N', 'setup', '2026-01-05', 'N')", householdId)
    End Sub

    ''' <summary>A member of the household at 010/011; a current certification when certificationId is not 0.</summary>
    Protected Sub AddMember(wicId As String, householdId As String, firstName As String, dateOfBirth As Date, wicStatus As String, Optional certificationId As Integer = 0, Optional certEnd As Date = Nothing)
        ' PENDINGCERTIFICATIONID is always 0. With certificationId 0, VALIDCERTIFICATION is 'N'
        ' and the due date is NULL, so certEnd is ignored. Otherwise it is 'Y' and certEnd is
        ' written quoted: a certEnd of 31 July 2026 becomes '2026-07-31'. No CERTCONTACT row is
        ' written; callers add it.
        Exec("INSERT INTO MEMBER (STATEWICID, USERID, HOUSEHOLDID, AGENCYID, SERVICESITEID, APPLICATIONDATE, LASTNAME, FIRSTNAME, MIDDLEINITIAL, DATEOFBIRTH, GENDER, RACEETHNICITY, WICSTATUS, TERMINATED, HIGHRISK, MEDICAID, ISSUANCEFREQUENCY, SSN, EXTERNALID, MEDICALHOMEID, FOLLOWUPTOPIC, CERTIFICATIONID, PENDINGCERTIFICATIONID, FIXEDLOCATIONID, MedicalClinicID, MedicalProviderID, VALIDCERTIFICATION, CERTIFICATIONDUEDATE, IDENTIFICATIONPROOF, RESIDENCYPROOF, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ('{0}', 'clinic1', '{1}', '010', '011', '2026-01-05', 'Lee', '{2}', '', '{3:yyyy-MM-dd}', 'F', '1', '{4}', 'N', 'N', 'N', '1', '', '', 0, 0, {5}, 0, 0, 0, 0, '{6}', {7}, '1', '1', 'setup', '2026-01-05', 'N')",
             wicId, householdId, firstName, dateOfBirth, wicStatus, certificationId, If(certificationId = 0, "N", "Y"), If(certificationId = 0, "NULL", certEnd.ToString("\'yyyy-MM-dd\'")))
        ' Each member also gets its MEMBEROTHINFO row.
        Exec("INSERT INTO MEMBEROTHINFO (STATEWICID, UPDATERECORD, CREATEUSERID, CREATEDTTM) VALUES ('{0}', 'N', 'setup', '2026-01-05')", wicId)
    End Sub
End Class

''' <summary>
''' F2 Certify (045 frmCertifyApplicant, 062 frmCertificationRiskFactors): a certification started today as the folder
''' starts it (SaveCertification, the member's pending certification), its end date (Participant.DetermineCertEndDate)
''' and its risk factors (AssignRiskFactors).
''' </summary>
Public Class CertifyJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>
    ''' Saves the certification, records it as the member's pending one and saves the member. It
    ''' then re-reads the participant so that its Certification carries the new id.
    ''' </summary>
    Private Shared Function StartCertification(wicId As String, wicStatus As String, Optional pregnancyId As Integer = 0) As Participant
        Dim agent = Instance.ParticipantServicesAgent()
        Dim certification As New Certification
        certification.StartDate = Today : certification.AgencyId = "010" : certification.ClinicId = "011" : certification.StateWicId = wicId
        certification.WicStatusCode = wicStatus : certification.ResolveHighRisk = "1" : certification.PregnancyId = pregnancyId
        certification = agent.SaveCertification(certification)
        Dim member = agent.GetParticipant(wicId).Member
        member.PendingCertificationId = certification.CertificationId
        agent.SaveMember(member)
        Return agent.GetParticipant(wicId)
    End Function

    ''' <summary>What frmCertificationRiskFactors hands AssignRiskFactors for a checked (or unchecked: deleted) risk factor of a pregnant woman.</summary>
    Private Shared Function RiskFactor(code As String, priority As String, deleted As Boolean) As RiskFactorReference
        Dim reference As New RiskFactorReference
        ' The code is marked CPA-assigned with method "C"; the caller's deleted flag decides
        ' whether the factor is added or removed.
        reference.RiskFactorCode = code : reference.IsDeleted = deleted : reference.IsCpaAssigned = True : reference.AssignmentMethod = "C"
        reference.WicStatusCode = "P" : reference.AgeCategoryCode = "1" : reference.PriorityCode = priority
        reference.AmountBreastfeeding = "4" : reference.AmountBreastfeeding2 = "4"
        Return reference
    End Function

    Private Shared Function Codes(certificationId As Integer) As IEnumerable(Of String)
        ' Sorted so that assertions compare codes without depending on the order they are stored
        ' in.
        Return Instance.ParticipantServicesAgent().GetCertificationRiskFactors(certificationId).Cast(Of WIC.Participant.RiskFactor)().Select(Function(r) r.RiskFactorCode).OrderBy(Function(c) c)
    End Function

    <Fact>
    Public Sub AChildIsCertifiedForTwelveMonthsAPregnantWomanTo42DaysAfterDeliveryWithTheRiskFactorsAssigned()
        AddHousehold("10000001")
        AddMember("20000001", "10000001", "Ann", Today.AddYears(-30), "P")
        AddMember("20000002", "10000001", "Cody", Today.AddYears(-2), "C")
        Exec("INSERT INTO PREGNANCY (PREGNANCYID, STATEWICID, PREGRCDDATE, EXPDELIVDATE, BFAMTDURINGPREG, CREATEUSERID, CREATEDTTM) VALUES (501, '20000001', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '4', 'setup', '{0:yyyy-MM-dd}')", Today, Today.AddMonths(4))
        Dim endDate As Date

        StartCertification("20000002", "C").DetermineCertEndDate(endDate, False)
        ' A child's end date is twelve months from today: started 10 March 2026, it ends 10 March
        ' 2027.
        Assert.Equal(Today.AddMonths(12), endDate)

        Dim woman = StartCertification("20000001", "P", 501)
        woman.DetermineCertEndDate(endDate, False)
        ' Pregnancy 501 expects delivery four months from today, and the end date is 42 days
        ' later. Started 10 March 2026, delivery falls on 10 July 2026 and the certification ends
        ' 21 August 2026.
        Assert.Equal(Today.AddMonths(4).AddDays(42), endDate)

        Dim checkedRisks As New RiskFactorReferences
        checkedRisks.Add(RiskFactor("331", "1", False))
        checkedRisks.Add(RiskFactor("201", "1", False))
        Instance.ParticipantServicesAgent().AssignRiskFactors("20000001", checkedRisks)
        Assert.Equal({"201", "331"}, Codes(woman.Certification.CertificationId))

        Dim unchecked As New RiskFactorReferences
        unchecked.Add(RiskFactor("201", "1", True))
        ' A list holding only 201 marked deleted removes 201 and leaves 331 in place.
        Instance.ParticipantServicesAgent().AssignRiskFactors("20000001", unchecked)
        Assert.Equal({"331"}, Codes(woman.Certification.CertificationId))

        ' The guided script's Demographics OK puts her risk factors under her categories now (uspCertContactUpdateRiskFactorCategories).
        Exec("UPDATE RISKFACTOR SET WICSTATUS = 'B', AMOUNTBREASTFEEDING = '2' WHERE CERTIFICATIONID = {0}", woman.Certification.CertificationId)
        ' The rows were just set to B with amount 2. The call is expected to rewrite them from her
        ' current data: status P, age category 1, amount 4, which the query reads back as "P1".
        Instance.ParticipantServicesAgent().UpdateRiskFactorCategories(Instance.ParticipantServicesAgent().GetParticipant("20000001"))
        Assert.Equal("P1", mServer.NewHelper().ExecuteScalar(String.Format("SELECT WICSTATUS || AGECATEGORYID FROM RISKFACTOR WHERE CERTIFICATIONID = {0} AND AMOUNTBREASTFEEDING = '4'", woman.Certification.CertificationId)))
    End Sub

    ''' <summary>
    ''' The guided script saves a child's risk factors as it opens (SaveRiskFactors): her latest measurement is read
    ''' against the growth references and her mother is looked up (uspGetMotherOfChild).
    ''' </summary>
    <Fact>
    Public Sub AMeasuredChildsRiskFactorsAreSavedAgainstTheGrowthReferences()
        AddHousehold("10000011")
        ' A child 34 months old, measured today at 35 inches and 28 lb 4 oz.
        AddMember("20000011", "10000011", "Cody", Today.AddMonths(-34), "C")
        Dim child = StartCertification("20000011", "C")
        Exec("INSERT INTO ANTHROPCONTACT (STATEWICID, MEASUREMENTDATE, CERTSTARTDATE, LENGTHINCHES, LENGTHEIGHTHS, RECUMBENT, WEIGHTPOUNDS, WEIGHTOUNCES, WICSTATUS, DONOTPLOT, CREATEUSERID, CREATEDTTM) VALUES ('20000011', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', 35, 0, 'N', 28, 4, 'C', 'N', 'setup', '{0:yyyy-MM-dd}')", Today)
        child = Instance.ParticipantServicesAgent().GetParticipant("20000011")
        ' Set as the guided script sets it before saving risk factors.
        child.Member.InvokedByCGS = True

        Dim saved = Instance.ParticipantServicesAgent().SaveRiskFactors(child)

        Assert.Equal("20000011", saved.StateWicId)
        Assert.Equal(1, saved.AnthropContacts.Count)
    End Sub

    ''' <summary>The Certification History tab lists an ended certification with its guided-script steps (uspCERTIFICATIONHISTORY_SELECT), and
    ''' before it her completed mid-certification assessment (F4) with its own steps; one in progress is not listed.</summary>
    <Fact>
    Public Sub TheCertificationHistoryListsAnEndedCertificationWithItsSteps()
        AddHousehold("10000021")
        AddMember("20000021", "10000021", "Ann", Today.AddYears(-30), "P")
        ' Certification 21 has ended. Certification 22 has no end date, so it is still in progress
        ' and is expected to be left out.
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTENDDATE, CERTWICSTATUS, CREATEUSERID) VALUES (21, '20000021', '2026-01-05', '2026-07-31', 'P', 'clinic1'), (22, '20000021', '{0:yyyy-MM-dd}', NULL, 'P', 'clinic1')", Today)
        Exec("INSERT INTO MIDCERTIFICATION (MidCertificationID, CertificationID, DueDate, StartDate, CompletedDate) VALUES (21, 21, '2026-04-05', '2026-04-01', '2026-04-01')")
        ' Certification 21 has step 1 acknowledged and step 3 not. Mid-certification 21 has step 8
        ' acknowledged. The asserts read these as Demographics, Health Information and Risk
        ' Factors.
        Exec("INSERT INTO CertHistory (CertHistoryID, CertificationID, MidCertificationID, CertStepID, StepAcknowledged) VALUES (21, 21, NULL, '1', 'Y'), (22, 21, NULL, '3', 'N'), (23, NULL, 21, '8', 'Y')")

        Dim history = Instance.ParticipantServicesAgent().GetCertificationHistory("20000021").CertificationHistory

        ' Two rows: the mid-certification assessment first, then the certification.
        Assert.Equal(2, history.Rows.Count)
        Assert.Equal("21", history.Rows(0)("MIDCERTIFICATIONID").ToString())
        Assert.Equal("Risk Factors: done", history.Rows(0)("RISKFACTORLINE"))
        Assert.Equal("Certification 01/05/2026 - 07/31/2026 Pregnant", history.Rows(1)("CERTHISTORYLINE"))
        Assert.Equal("Demographics: done", history.Rows(1)("DEMOLINE"))
        Assert.Equal("Health Information: not done", history.Rows(1)("HEALTHINFOLINE"))
    End Sub

    ''' <summary>Remove Incomplete Certification (F2, 011 frmParticipantFolder: DeleteIncompleteCert): the attempt's row and its
    ''' guided-script step rows go and the member has none in progress; a second removal finds nothing (the folder's "was not removed").</summary>
    <Fact>
    Public Sub AnIncompleteCertificationIsRemovedAndASecondRemovalFindsNone()
        AddHousehold("10000041")
        AddMember("20000041", "10000041", "Mateo", Today.AddYears(-2), "C")
        Dim started = StartCertification("20000041", "C").Member.PendingCertificationId
        Dim agent = Instance.ParticipantServicesAgent()
        ' A non-zero pending id shows the start succeeded before removal is tried.
        Assert.NotEqual(0, started)
        ' Two guided-script step rows under the pending certification, both of which the removal
        ' must delete.
        Exec("INSERT INTO CertHistory (CertHistoryID, CertificationID, CertStepID, StepAcknowledged) VALUES (41, {0}, '1', 'Y'), (42, {0}, '3', 'Y')", started)

        Dim removed = agent.DeleteIncompleteCert("20000041")

        Assert.Equal(0, removed.Member.PendingCertificationId)
        Assert.Equal(0L, CLng(mServer.NewHelper().ExecuteScalar("SELECT COUNT(*) FROM CERTCONTACT WHERE CERTIFICATIONID = " & started)))
        Assert.Equal(0L, CLng(mServer.NewHelper().ExecuteScalar("SELECT COUNT(*) FROM CertHistory WHERE CertificationID = " & started)))
        ' With nothing left to remove, the returned participant has no StateWicId.
        Assert.Null(agent.DeleteIncompleteCert("20000041").StateWicId)
    End Sub

    ''' <summary>Print Participant Summary (F1) finds her certification period and prints her name and risk factors (V_CERT_SUMMARY, V_PARTICIPANTSUMMARY, V_PARTICIPANTSUMMARY_RISKFACTORS).</summary>
    <Fact>
    Public Sub TheParticipantSummaryHoldsHerCertificationAndRiskFactors()
        AddHousehold("10000031")
        AddMember("20000031", "10000031", "Ann", Today.AddYears(-30), "P")
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTWICSTATUS, CERTASSIGNEDPRIORITY) VALUES (31, '20000031', '2026-01-05', '2026-01-05', '2026-07-31', 'P', '1')")
        Exec("INSERT INTO RISKFACTOR (CERTIFICATIONID, RISKFACTORID, WICSTATUS) VALUES (31, '201', 'P')")
        Dim agent = Instance.ParticipantServicesAgent()

        Dim period = agent.GetCertificationSummaryListItems("20000031").Cast(Of CertificationSummaryListItem)().Single()
        ' The period's start, end and effective dates, as the summary list gave them, select the
        ' summary.
        Dim summary = agent.GetParticipantSummaryInfo(period.StartDate, period.EndDate, "20000031", period.CertEffectiveDate)

        Assert.Equal("Lee", summary.ParticipantSummaryListItems.Cast(Of ParticipantSummaryListItem)().Single().LastName)
        Assert.Equal("201", summary.PrtRiskFactorListItems.Cast(Of PrtRiskFactorListItem)().Single().RiskFactorId)
    End Sub

    ''' <summary>
    ''' F2 for an infant: Food Prescription > Use Default (009 DefaultPrescripton.PromptForFormulaRxItem) takes the infant's
    ''' formula from the formula picker (frmFoodPrescriptionSelectFormula), which offers the shipped contract formula at the
    ''' infant's limit of 9 cans.
    ''' </summary>
    <Fact>
    Public Sub AnInfantsDefaultFormulaIsOfferedTheShippedContractFormula()
        AddHousehold("10000043")
        AddMember("20000043", "10000043", "Leo", Today.AddDays(-14), "I")
        ' The infant was never breastfed, with amount code 4, so the picker offers full formula.
        Exec("INSERT INTO CHILD (STATEWICID, EVERBREASTFED, CURRENTLYBREASTFED, AMOUNTBREASTFEEDING, SUPPFEEDBEGANDATE, CREATEUSERID, CREATEDTTM) VALUES ('20000043', 'N', 'N', '4', '{0:yyyy-MM-dd}', 'setup', '2026-01-05')", Today.AddDays(-14))
        Dim infant = Instance.ParticipantServicesAgent().GetParticipant("20000043")

        Using picker As New WIC.Windows.FoodInstruments.frmFoodPrescriptionSelectFormula(Nothing, infant, Today, Nothing, 0, False)
            ' The non-public loader is invoked directly, then its private contract list is read.
            GetType(WIC.Windows.FoodInstruments.frmFoodPrescriptionSelectFormula).GetMethod("GetFormulaItemsByType", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(picker, Nothing)
            Dim contract = CType(GetType(WIC.Windows.FoodInstruments.frmFoodPrescriptionSelectFormula).GetField("mContactSelectFormulas", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(picker), IList)
            ' Exactly one contract formula is expected, shown with its limit of 9 first.
            Assert.Equal("9 - Infant formula, powder", Assert.Single(contract.Cast(Of Object)()).ToString())
        End Using
    End Sub

    ''' <summary>A pregnant woman already high risk who is given a high-risk factor (AssignRiskFactors) stays high risk.</summary>
    <Fact>
    Public Sub AMemberAlreadyHighRiskStaysHighRiskWhenAHighRiskFactorIsAssigned()
        AddHousehold("10000051")
        AddMember("20000051", "10000051", "Ann", Today.AddYears(-30), "P")
        StartCertification("20000051", "P")
        ' She is marked high risk only after the certification starts, so the assignment below
        ' meets an already high-risk member.
        Exec("UPDATE MEMBER SET HIGHRISK = 'Y' WHERE STATEWICID = '20000051'")
        Dim highRisk = RiskFactor("201", "1", False)
        highRisk.IsHighRisk = True

        Instance.ParticipantServicesAgent().AssignRiskFactors("20000051", New RiskFactorReferences From {highRisk})

        Assert.Equal("Y", mServer.NewHelper().ExecuteScalar("SELECT HIGHRISK FROM MEMBER WHERE STATEWICID = '20000051'"))
    End Sub

End Class

''' <summary>
''' F5 Issue benefits (011 IssueChecks, 009 frmChecksIssuance through CheckProcess, saved by SaveFoodInstrumentIssuances)
''' for a pregnant woman certified from the first of this month with a food prescription of milk and cereal.
''' </summary>
Public Class IssueBenefitsJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>As frmChecksIssuance makes it for the clinic's household.</summary>
    Private Shared Function NewCheckProcess() As WIC.Windows.FoodInstruments.CheckProcess
        ' The clinic comes first, then the agency. The issuance type is taken from the same site.
        Dim process As New WIC.Windows.FoodInstruments.CheckProcess("011", "010")
        Dim site As New WIC.Utilities.ServiceSite
        site.AgencyId = "010" : site.ServiceSiteId = "011"
        process.ServiceSite = site
        process.IssuanceType = process.GetIssuanceTypeFromServiceSite("010", "011")
        Return process
    End Function

    <Fact>
    Public Sub APregnantWomanGetsOneSetForTheRestOfTheMonthAndIsRefusedASecondSetThatMonth()
        Dim firstOfMonth As New Date(Today.Year, Today.Month, 1)
        ' Today 10 March 2026 gives a first of month of 1 March and a month end of 31 March.
        Dim monthEnd As Date = firstOfMonth.AddMonths(1).AddDays(-1)
        AddHousehold("10000001")
        ' Certified through six months less a day: from 1 March 2026, that is 31 August 2026.
        AddMember("20000001", "10000001", "Ann", Today.AddYears(-30), "P", 1, firstOfMonth.AddMonths(6).AddDays(-1))
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, PREGNANCYID, AGENCYID, SERVICESITEID, CERTWICSTATUS, PHYSICALLYPRESENT, HIGHRISK, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (1, '20000001', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '1', 1, '010', '011', 'P', 'Y', 'N', 'setup', '{0:yyyy-MM-dd}', 'N')", firstOfMonth, firstOfMonth.AddMonths(6).AddDays(-1))
        Exec("INSERT INTO PREGNANCY (PREGNANCYID, STATEWICID, PREGRCDDATE, INFODATE, LMPSTART, EXPDELIVDATE, EXPECTMULTIPLEBIRTHS, BFAMTDURINGPREG, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (1, '20000001', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '{2:yyyy-MM-dd}', 'N', '4', 'setup', '{0:yyyy-MM-dd}', 'N')", firstOfMonth, Today.AddMonths(-4), Today.AddMonths(5))
        Exec("INSERT INTO FOODPRESCRIPTION (STATEWICID, PRESCRIPTIONDATE, WICSTATUS, FOODPRESCRIPTIONTYPEID, UPDATERECORD, CREATEUSERID, CREATEDTTM) VALUES ('20000001', '{0:yyyy-MM-dd}', 'P', 1, 'N', 'setup', '{0:yyyy-MM-dd}')", firstOfMonth)
        ' Food item 101 at 4 and item 102 at 36 on the same prescription date as the prescription
        ' row.
        Exec("INSERT INTO FOODPRESCRIPTIONITEM (STATEWICID, PRESCRIPTIONDATE, FOODITEMID, ITEMQUANTITY, CREATEUSERID, CREATEDTTM) VALUES ('20000001', '{0:yyyy-MM-dd}', 101, 4, 'setup', '{0:yyyy-MM-dd}')", firstOfMonth)
        Exec("INSERT INTO FOODPRESCRIPTIONITEM (STATEWICID, PRESCRIPTIONDATE, FOODITEMID, ITEMQUANTITY, CREATEUSERID, CREATEDTTM) VALUES ('20000001', '{0:yyyy-MM-dd}', 102, 36, 'setup', '{0:yyyy-MM-dd}')", firstOfMonth)

        Dim process = NewCheckProcess()
        ' The steps run in the window's order: member infos, the qualified members, then benefits
        ' with no fixed start (DateTime.MinValue).
        Dim members = process.DetermineBenefits(process.GetQualifiedMembers(process.GetMembersInfos("10000001"), False, False), DateTime.MinValue, False, False)
        Dim benefit = members.Cast(Of WIC.FoodInstruments.MemberIssuance)().Single().BenefitsIssuanceSet.Cast(Of WIC.FoodInstruments.BenefitsIssuance)().Single()
        Assert.Equal(Today, benefit.FDTU)
        ' One set runs from today to the month's end.
        Assert.Equal(monthEnd, benefit.LDTU)
        ' Set before distribution, marking the issuance as not mailed.
        process.Mailed = False
        Instance.FoodInstrumentServiceAgent().SaveFoodInstrumentIssuances(process.DistributeFoodInstrumentsForHousehold(members, False), False)

        ' Back at the folder the same month: no set before this one's last day (on the month's last day the next month's may be issued).
        process = NewCheckProcess()
        Dim again = process.GetQualifiedMembers(process.GetMembersInfos("10000001"), False, False).Cast(Of WIC.FoodInstruments.MemberIssuance)().Single()
        ' Before the month's last day the second attempt is flagged as an error; on the last day
        ' it is not.
        Assert.Equal(Today < monthEnd, again.DisplayAsError)
    End Sub

    <Fact>
    Public Sub APartiallyBreastfeedingMotherQualifiesUntilHerInfantsFormulaPassesThePartialMaximum()
        Dim firstOfMonth As New Date(Today.Year, Today.Month, 1)
        AddHousehold("10000002")
        AddMember("20000003", "10000002", "Greta", Today.AddYears(-28), "B", 3, firstOfMonth.AddMonths(6).AddDays(-1))
        AddMember("20000004", "10000002", "Ida", Today.AddMonths(-2), "I", 4, firstOfMonth.AddMonths(6).AddDays(-1))
        ' The CHILD row ties the infant to her mother as partially breastfed, with amount 2.
        Exec("INSERT INTO CHILD (STATEWICID, MOTHERSTATEWICID, CURRENTLYBREASTFED, AMOUNTBREASTFEEDING) VALUES ('20000004', '20000003', 'Y', '2')")
        For Each c In {"3, '20000003', 'B'", "4, '20000004', 'I'"}
            ' c supplies the id, member and status as raw SQL in {0}, and the shared dates fill
            ' {1} and {2}.
            Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTWICSTATUS, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, AGENCYID, SERVICESITEID, PHYSICALLYPRESENT, HIGHRISK, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES ({0}, '{1:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '{2:yyyy-MM-dd}', '1', '010', '011', 'Y', 'N', 'setup', '{1:yyyy-MM-dd}', 'N')", c, firstOfMonth, firstOfMonth.AddMonths(6).AddDays(-1))
        Next
        Exec("INSERT INTO FOODPRESCRIPTION (STATEWICID, PRESCRIPTIONDATE, WICSTATUS, FOODPRESCRIPTIONTYPEID, UPDATERECORD, CREATEUSERID, CREATEDTTM) VALUES ('20000004', '{0:yyyy-MM-dd}', 'I', 1, 'N', 'setup', '{0:yyyy-MM-dd}')", firstOfMonth)
        ' Formula item 103 at 4 units is not over the limit; raised to 9 below, it is. So the
        ' partial maximum lies at 4 or more and below 9.
        Exec("INSERT INTO FOODPRESCRIPTIONITEM (STATEWICID, PRESCRIPTIONDATE, FOODITEMID, ITEMQUANTITY, CREATEUSERID, CREATEDTTM) VALUES ('20000004', '{0:yyyy-MM-dd}', 103, 4, 'setup', '{0:yyyy-MM-dd}')", firstOfMonth)
        Dim agent = Instance.ParticipantServicesAgent()
        ' Passed 3, the mother's certification id inserted above.
        Assert.False(agent.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula("20000003", 3))
        Exec("UPDATE FOODPRESCRIPTIONITEM SET ITEMQUANTITY = 9 WHERE STATEWICID = '20000004'")
        Assert.True(agent.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula("20000003", 3))
    End Sub

    ''' <summary>P5 Work with On-site Group > Issue Benefits (009 CheckProcess, dialog mode) for two households with no
    ''' certification: each member is named and told why (not "Message BC10454 is not available.").</summary>
    <Fact>
    Public Sub OnSiteIssueTellsEachUncertifiedMemberByNameThatTheyAreNotCertified()
        AddHousehold("10000781") : AddMember("20000781", "10000781", "Nora", Today.AddYears(-30), "P")
        AddHousehold("10000782") : AddMember("20000782", "10000782", "Maria", Today.AddYears(-25), "P")
        Dim told As New List(Of String)
        ' The message boxes are modal, so this UI-thread timer ticks inside their message loops.
        ' Every 200 ms it records each open box's text through its private field and closes it.
        Dim user As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler user.Tick, Sub()
                                  ' ToArray copies the open forms first, so closing one does not
                                  ' change the collection being looped over.
                                  For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToArray()
                                      told.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)))
                                      box.Close()
                                  Next
                              End Sub
        Dim process = NewCheckProcess()
        user.Start()
        For Each household In {"10000781", "10000782"}
            ' The third argument is True here, for dialog mode. Each household yields no qualified
            ' member and shows one box.
            Assert.Empty(process.GetQualifiedMembers(process.GetMembersInfos(household), False, True))
        Next
        user.Stop()
        ' Every member is surnamed Lee by AddMember, so each message names the id, then "Lee,
        ' first name", then the reason on a new line.
        Assert.Equal({"20000781 Lee, Nora", "20000782 Lee, Maria"}.Select(Function(m) "Benefits will not be issued for participant " & m & vbCrLf & "Reason: The participant is not in a valid certification."), told)
    End Sub

End Class
