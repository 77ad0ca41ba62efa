Imports WIC.ServiceAgents
Imports WIC.Shared.Security

''' <summary>
''' P12 Batch issue (030 frmBatchIssueOptions: SaveBatchIssue for the batch id, LockHouseholdsForBatch, UnlockBatch
''' after printing; frmBatchIssueVoid: UpdateBatchIssue; frmBatchIssueHistory: GetBatchIssueHistory with its void
''' status filter, FoodInstrumentServiceAgent.VoidedCheckStatusEnum) for two households at 010/011.
''' </summary>
Public Class BatchIssueJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>The batch header as frmBatchIssueOptions saves it before locking, with zero checks.</summary>
    Private Shared Function SaveNewBatch() As Integer
        Dim batch As New WIC.FoodInstruments.BatchIssue
        batch.AgencyId = "010" : batch.ServiceSiteId = "011" : batch.IssueDate = Today
        batch.IssuedBy = New AuthenticationManager().CurrentUser.UserId
        batch.NumberOfChecks = 0
        Return Instance.FoodInstrumentServiceAgent().SaveBatchIssue(batch).BatchIssueID
    End Function

    Private Shared Function Lock(batchId As Integer, households As String(), members As String()) As List(Of String)
        Return Instance.ParticipantServicesAgent().LockHouseholdsForBatch(households.ToList(), members.ToList(), batchId, ApplicationManager.CurrentStaffMember.Identity.Name, Environment.MachineName)
    End Function

    ''' <summary>The history's rows, read as a plain DataSet (the typed table's members need System.Data.DataSetExtensions).</summary>
    Private Shared Function Rows(history As System.Data.DataSet) As List(Of System.Data.DataRow)
        Return history.Tables("BatchIssueHistory").Rows.Cast(Of System.Data.DataRow)().ToList()
    End Function

    Private Shared Function History(status As FoodInstrumentServiceAgent.VoidedCheckStatusEnum, Optional householdId As String = "") As Integer()
        Return Rows(Instance.FoodInstrumentServiceAgent().GetBatchIssueHistory("", householdId, "010", "011", "", "", 0, status)).
            Select(Function(r) CInt(r("BatchIssueID"))).OrderBy(Function(i) i).ToArray()
    End Function

    <Fact>
    Public Sub ABatchLocksItsHouseholdsShowsInTheHistoryAndTheVoidStatusFilterSeparatesVoidedBatches()
        AddHousehold("10000001")
        AddMember("20000001", "10000001", "Ann", Today.AddYears(-30), "P")
        AddHousehold("10000002")
        AddMember("20000002", "10000002", "Bea", Today.AddYears(-25), "P")

        Dim first = SaveNewBatch()
        Assert.Empty(Lock(first, {"10000001", "10000002"}, {"20000001", "20000002"}))
        ' A second batch for the first household while the first batch still holds it: reported as already locked.
        Dim second = SaveNewBatch()
        Assert.NotEqual(first, second)
        Assert.Equal({"10000001"}, Lock(second, {"10000001"}, {"20000001"}))
        Instance.ParticipantServicesAgent().UnlockBatch(first)
        Instance.ParticipantServicesAgent().UnlockBatch(second)
        Assert.Empty(Lock(SaveNewBatch(), {"10000002"}, {"20000002"}))

        ' frmBatchIssueVoid voids the entire second batch ("1" Printed in error).
        Instance.FoodInstrumentServiceAgent().UpdateBatchIssue(second, Today, "clinic1", "1", "clinic1", Now)

        Dim all = History(FoodInstrumentServiceAgent.VoidedCheckStatusEnum.All)
        Assert.Equal(3, all.Length)
        Assert.Equal(all.Where(Function(i) i <> second), History(FoodInstrumentServiceAgent.VoidedCheckStatusEnum.NotVoided))
        Assert.Equal({second}, History(FoodInstrumentServiceAgent.VoidedCheckStatusEnum.Voided))
        ' By household: the batches that locked it.
        Assert.Equal({first, second}, History(FoodInstrumentServiceAgent.VoidedCheckStatusEnum.All, "10000001"))
        Dim voided = Rows(Instance.FoodInstrumentServiceAgent().GetBatchIssueHistory("", "", "010", "011", "", "", second, FoodInstrumentServiceAgent.VoidedCheckStatusEnum.All)).Single()
        Assert.Equal(Today.ToString("MM/dd/yyyy"), voided("VoidedDate"))
        Assert.Equal("Printed in error", voided("VoidReasonDesc"))
    End Sub

    ''' <summary>
    ''' P12 Batch Issue Resolution: a certified member's household worked out by the benefit validator as a
    ''' certification or an issue ends (009 BenefitValidatorSp.UpdateBatchIssueResolution over
    ''' uspGetParticipantsForBatchPreprocess) is listed by the window's search (uspGetParticipantsForBatch).
    ''' </summary>
    <Fact>
    Public Sub ACertifiedMembersHouseholdWorkedOutByTheValidatorIsListedForBatchIssue()
        Dim firstOfMonth As New Date(Today.Year, Today.Month, 1)
        AddHousehold("10000003")
        AddMember("20000003", "10000003", "Cara", Today.AddYears(-30), "P", 3, firstOfMonth.AddMonths(6).AddDays(-1))
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, PREGNANCYID, AGENCYID, SERVICESITEID, CERTWICSTATUS, PHYSICALLYPRESENT, HIGHRISK, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (3, '20000003', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '1', 3, '010', '011', 'P', 'Y', 'N', 'setup', '{0:yyyy-MM-dd}', 'N')", firstOfMonth, firstOfMonth.AddMonths(6).AddDays(-1))
        Exec("INSERT INTO PREGNANCY (PREGNANCYID, STATEWICID, PREGRCDDATE, INFODATE, LMPSTART, EXPDELIVDATE, EXPECTMULTIPLEBIRTHS, BFAMTDURINGPREG, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (3, '20000003', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '{2:yyyy-MM-dd}', 'N', '4', 'setup', '{0:yyyy-MM-dd}', 'N')", firstOfMonth, Today.AddMonths(-4), Today.AddMonths(5))
        Exec("INSERT INTO FOODPRESCRIPTION (STATEWICID, PRESCRIPTIONDATE, WICSTATUS, FOODPRESCRIPTIONTYPEID, UPDATERECORD, CREATEUSERID, CREATEDTTM) VALUES ('20000003', '{0:yyyy-MM-dd}', 'P', 1, 'N', 'setup', '{0:yyyy-MM-dd}')", firstOfMonth)
        Exec("INSERT INTO FOODPRESCRIPTIONITEM (STATEWICID, PRESCRIPTIONDATE, FOODITEMID, ITEMQUANTITY, CREATEUSERID, CREATEDTTM) VALUES ('20000003', '{0:yyyy-MM-dd}', 101, 4, 'setup', '{0:yyyy-MM-dd}')", firstOfMonth)

        Call New WIC.Windows.FoodInstruments.BenefitValidatorSp().UpdateBatchIssueResolution("010", "011", "10000003")
        Dim listed = Instance.ParticipantServicesAgent().GetParticipantsForBatch("010", "011", Today.AddDays(30), 0, 100, "", "clinic1", 3, "", Today, "", "").MainDataSet.dtGetParticipantsForBatch

        Dim row = listed.FindByStateWicId("20000003")
        Assert.Equal("10000003", row.HouseHoldId)
        Assert.Equal("P", row.Category)
        Assert.Equal("A", row.Ready)
        ' The benefit dates come back as the yyyy-MM-dd text the window's table holds (20 characters at most).
        Assert.Equal(10, row.FDTU1.Length)
    End Sub

    ''' <summary>
    ''' P12 Batch Issue Resolution of a breastfeeding woman whose infant is partially breastfed (POSTPARTUMINFANT amount
    ''' '2'): the on-site issue (009 CheckProcess) issues her, so the validator finds her ready too.
    ''' </summary>
    <Fact>
    Public Sub ABreastfeedingWomanWhoseInfantIsPartiallyBreastfedIsReadyForBatchIssue()
        Dim firstOfMonth As New Date(Today.Year, Today.Month, 1)
        AddHousehold("10000006")
        AddMember("20000006", "10000006", "Fay", Today.AddYears(-30), "B", 6, firstOfMonth.AddMonths(6).AddDays(-1))
        AddMember("20000007", "10000006", "Gus", Today.AddMonths(-2), "I")
        Exec("INSERT INTO POSTPARTUM (POSTPARTUMID, STATEWICID, ACTDELIVDATE, CREATEUSERID, CREATEDTTM) VALUES (6, '20000006', '{0:yyyy-MM-dd}', 'setup', '{0:yyyy-MM-dd}')", Today.AddMonths(-2))
        Exec("INSERT INTO POSTPARTUMINFANT (POSTPARTUMID, INFANTNUMBER, STATEWICID, CURRENTLYBREASTFED, AMOUNTBREASTFEEDING) VALUES (6, 1, '20000007', 'Y', '2')")
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, POSTPARTUMID, AGENCYID, SERVICESITEID, CERTWICSTATUS, PHYSICALLYPRESENT, HIGHRISK, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (6, '20000006', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '1', 6, '010', '011', 'B', 'Y', 'N', 'setup', '{0:yyyy-MM-dd}', 'N')", firstOfMonth, firstOfMonth.AddMonths(6).AddDays(-1))
        Exec("INSERT INTO FOODPRESCRIPTION (STATEWICID, PRESCRIPTIONDATE, WICSTATUS, FOODPRESCRIPTIONTYPEID, UPDATERECORD, CREATEUSERID, CREATEDTTM) VALUES ('20000006', '{0:yyyy-MM-dd}', 'B', 1, 'N', 'setup', '{0:yyyy-MM-dd}')", firstOfMonth)
        Exec("INSERT INTO FOODPRESCRIPTIONITEM (STATEWICID, PRESCRIPTIONDATE, FOODITEMID, ITEMQUANTITY, CREATEUSERID, CREATEDTTM) VALUES ('20000006', '{0:yyyy-MM-dd}', 101, 4, 'setup', '{0:yyyy-MM-dd}')", firstOfMonth)

        Call New WIC.Windows.FoodInstruments.BenefitValidatorSp().UpdateBatchIssueResolution("010", "011", "10000006")
        Dim listed = Instance.ParticipantServicesAgent().GetParticipantsForBatch("010", "011", Today.AddDays(30), 0, 100, "", "clinic1", 3, "", Today, "", "").MainDataSet.dtGetParticipantsForBatch

        Assert.Equal("A", listed.FindByStateWicId("20000006").Ready)
    End Sub

    ''' <summary>
    ''' Batch Details and the void of checked benefits (030 frmBatchIssueHistoryDetail, frmBatchIssueVoid): the benefits a
    ''' batch issued are found by the batch (GetBatchIssueHistoryDetail, GetFoodInstrumentsInBatch by benefit id).
    ''' </summary>
    <Fact>
    Public Sub ABatchsBenefitsAreListedInItsDetailsAndFoundForTheVoid()
        AddHousehold("10000004")
        AddMember("20000004", "10000004", "Dee", Today.AddYears(-30), "P")
        Dim batch = 9004   ' its details alone: a saved batch header would show in the other test's history
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, FIRSTUSEDATE, LASTUSEDATE) VALUES (9004, '20000004', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}')", Today, Today.AddDays(30))
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO) VALUES (9101, 9004, '90000101')")
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO) VALUES (9102, 9004, '90000102')")
        Exec("INSERT INTO BatchIssueDetail (BatchIssueID, FoodInstrumentSetID) VALUES ({0}, 9004)", batch)

        Dim details = Instance.FoodInstrumentServiceAgent().GetBatchIssueHistoryDetail(batch).Tables(0).Rows.Cast(Of System.Data.DataRow)()
        Assert.Equal({"90000101", "90000102"}, details.Select(Function(r) CStr(r("SerialNO"))).OrderBy(Function(n) n).ToArray())
        Assert.All(details, Sub(r) Assert.Equal("10000004", r("householdid")))
        Dim found = Instance.FoodInstrumentServiceAgent().GetFoodInstrumentsInBatch(batch, "", {9102}).Cast(Of WIC.FoodInstruments.FoodInstrumentBatchListItem)().Single()
        Assert.Equal("90000102", found.SerialNumber)
        Assert.Equal("10000004", found.HouseholdId)
    End Sub

    ''' <summary>
    ''' Batch Details' Details of a benefit the reprint voided (frmBatchIssueOptionsReprint voids it with reason "B";
    ''' frmBatchIssueHistoryDetail.ShowDetails reads GetFIHistory, frmCheckDetails its creator by serial number).
    ''' </summary>
    <Fact>
    Public Sub ABenefitVoidedByTheReprintShowsItsReasonAndWhoIssuedIt()
        AddHousehold("10000005")
        AddMember("20000005", "10000005", "Eve", Today.AddYears(-30), "P")
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, FIRSTUSEDATE, LASTUSEDATE) VALUES (9005, '20000005', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}')", Today, Today.AddDays(30))
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, CREATEUSERID) VALUES (9105, 9005, '90000105', 'clinic1')")
        Dim agent = Instance.FoodInstrumentServiceAgent()
        agent.VoidFoodInstrument("90000105", Today, "B", False, Nothing, WIC.Common.ModeEnum.None, WIC.Common.ReprintReasonEnum.None, WIC.Common.BenefitsRePrintReasonEnum.None)

        Dim benefit = agent.GetFIHistory("20000005").Cast(Of WIC.FoodInstruments.FIHistoryItem)().Single()
        Assert.Equal("Voided and reprinted", benefit.VoidReason)
        Assert.Equal("clinic1", agent.GetStaffMemberIDOnFoodInstrument("90000105"))
    End Sub

End Class
