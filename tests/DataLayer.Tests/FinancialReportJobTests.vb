Imports FinancialManagement
Imports WIC.ServiceAgents

''' <summary>
''' Financial reports of FinancialManagement (038, Fm3, Fm4) that the state office builds online: through the report
''' and workbook classes as the Reports window starts them, against the central web services stand-in and its database.
''' </summary>
Public Class FinancialReportJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    ''' <summary>
    ''' Fm4: the FNS-798 workbook (statement 11111's template) holds a month's direct-shipped outlays and the rebate invoiced
    ''' on the shipped infant-formula agreement (its category the formula letter the workbook reads). The statement builds
    ''' its template and output folders on the domain's base folder, which in the program ends with a separator; the test
    ''' host's domain has none under Mono, so the test gives its domain the base folder the program has while it runs.
    ''' </summary>
    <Fact>
    Public Sub TheFns798WorkbookHoldsTheMonthsDirectShippedOutlaysAndFormulaRebates()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, ISSUEDDATE, PARTICIPATIONDATE) VALUES (9801, '11/02/2026', '202611')")
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, DELIVERYSYSTEMTYPE, PROGRAMCODE, PAIDAMT, PAIDDATE) VALUES (98001, 9801, '9800001', 'S', '0', 123.45, '11/20/2026')")
        central.ExecuteNonQuery("INSERT INTO REBATEINVOICE (INVOICEID, SUPPLIERID, INVOICEDT, REDEEMEDYR, REDEEMEDMO) VALUES (9801, 1, '11/30/2026', 2026, 11)")
        central.ExecuteNonQuery("INSERT INTO REBATEINVOICEITEM (INVOICEID, INVOICESEQ, SUPPLIERID, AGREEMENTID, SCHEDULEID, PRODUCTID, ISSUEYR, ISSUEMO, REBATEPERUNIT, DISTRIBUTIONITEMID, UNITS) VALUES (9801, 1, 1, 1, 1, 2, 2026, 11, 4, 203, 17)")
        Dim folder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Output", "FinancialStatements")
        Dim before As String() = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder), New String() {})
        Dim setup As AppDomainSetup = If(Type.GetType("Mono.Runtime") Is Nothing, Nothing, CType(GetType(AppDomain).GetProperty("SetupInformationNoCopy", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(AppDomain.CurrentDomain), AppDomainSetup))
        Dim hostBase As String = AppDomain.CurrentDomain.BaseDirectory

        Try
            If setup IsNot Nothing Then setup.ApplicationBase = hostBase.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
            Dim statement As New FNS798Statement With {.FiscalYear = "2027", .AccountingPeriod = "202611", .CertifyingOfficer = "Pat Lee, Finance Director", .Telephone = "2175550100"}
            statement.FinancialsWebServiceInstance = ServiceInstance.FinancialServices()
            statement.SystemWebServiceInstance = ServiceInstance.SystemServices()
            statement.CreateSpreadSheet()
        Finally
            If setup IsNot Nothing Then setup.ApplicationBase = hostBase
        End Try

        Dim workbook As String = IO.File.ReadAllText(IO.Directory.GetFiles(folder).Except(before).Single())
        Dim directShipped As String = workbook.Substring(workbook.IndexOf("Direct Shipped Items Worksheet"))
        Assert.Contains(">123.45<", directShipped)
        Dim formula As String = workbook.Substring(workbook.IndexOf("Formula Rebate Worksheet"), workbook.IndexOf("Milk Rebate Worksheet") - workbook.IndexOf("Formula Rebate Worksheet"))
        Assert.Contains(">68<", formula)
    End Sub

    ''' <summary>
    ''' Fm4: the Fund Budget workbook (statement 33333's template) of an agency-budget fund holds the actual journal
    ''' posted to the fund in December, on the statement's food expenditure line.
    ''' </summary>
    <Fact>
    Public Sub TheFundBudgetWorkbookHoldsTheJournalPostedToTheFund()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FUND (FUNDID, FUNDNAME, FUNDPROGRAMCD, FUNDCLASSCD, FUNDSUBCLASSCD, FUNDTYPECD, FISCALYRTYPECD, FUNDSTATUSCD, BEGINFISCALPERIOD, STATECD) VALUES (9804, 'Agency budget 9804', '01', 'A', '01', 'G', 'F', 'A', 10, 'ZZ')")
        central.ExecuteNonQuery("INSERT INTO JOURNAL (JRNLID, ACCTGYR, ACCTGPERIOD, JRNLTYPECD, USERID, JRNLSTATUSCD, JRNLDESC, VALUETYPECD) VALUES (9804, 2026, 12, 'A', 'clinic1', 'P', 'Peer counselling', 'A')")
        central.ExecuteNonQuery("INSERT INTO JOURNALENTRY (JRNLID, JRNLENTRYSEQ, FUNDID, FINACCTCD, NATURALACCTCD, TRANDT, TRANAMT, DEBITCREDITCD, POSTPERIODIND) VALUES (9804, 1, 9804, 1, 5000, '12/15/2026', 987.65, 'D', 'N')")
        Dim folder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Output", "FinancialStatements")
        Dim before As String() = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder), New String() {})
        Dim setup As AppDomainSetup = If(Type.GetType("Mono.Runtime") Is Nothing, Nothing, CType(GetType(AppDomain).GetProperty("SetupInformationNoCopy", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(AppDomain.CurrentDomain), AppDomainSetup))
        Dim hostBase As String = AppDomain.CurrentDomain.BaseDirectory

        Try
            If setup IsNot Nothing Then setup.ApplicationBase = hostBase.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
            Call New FundBudget With {.Fund = "9804", .FundName = "Agency budget 9804", .AccountingPeriod = "202612"}.CreateSpreadSheet()
        Finally
            If setup IsNot Nothing Then setup.ApplicationBase = hostBase
        End Try

        Dim workbook As String = IO.File.ReadAllText(IO.Directory.GetFiles(folder).Except(before).Single())
        Assert.Contains(">987.65<", workbook.Substring(0, workbook.IndexOf("Budget Worksheet names")))
    End Sub

    ''' <summary>Fm3, Fm4: a report's parameters (its heading) reach the window that prints it, with its rows.</summary>
    <Fact>
    Public Sub AReportsParametersReachTheWindowWithItsRows()
        Dim data As New WIC.Reporting.ReportData()
        Dim xml As String = ServiceInstance.FinancialServices().GetSupplierRebateReportData(WIC.Common.InvokedFromTypeEnum.UserInterface, "202611", 1, "State WIC Office", True, True)
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(xml, CType(data, Object))

        Assert.Contains(data.GetReportParameters(), Function(p) p.Name = "parReportHeading" AndAlso CStr(p.Value) = "State WIC Office")
    End Sub

    ''' <summary>
    ''' Fm4: the fund management summary of the federal fiscal year holds the budget posted to the fund's financial
    ''' account on the natural account chosen.
    ''' </summary>
    <Fact>
    Public Sub TheFundManagementSummaryHoldsTheBudgetPostedOnTheNaturalAccount()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO FINANCIALACCOUNTSUMMARY (FUNDID, FINACCTCD, NATURALACCTCD, ACCTGYR, ACCTGPERIOD, VALUETYPECD, SUMMARYAMT) VALUES (1, 1, 5000, 2030, 11, 'B', 4321)")
        Dim data As New WIC.Reporting.ReportData()
        Dim xml As String = ServiceInstance.FinancialServices().GetFundManagementSummaryReportData(WIC.Common.InvokedFromTypeEnum.UserInterface, "2031", 5000, "Food expenditure", "State WIC Office")
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(xml, CType(data, Object))

        Dim row As DataRow = data.GetReportData().Tables("FundMgmtSummary_ttx").Rows.Cast(Of DataRow)().Single()
        Assert.Equal("WIC food grant", CStr(row("FUND_NAME")))
        Assert.Equal(4321.0, CDbl(row("SUMMARY_AMT")))
    End Sub

    ''' <summary>
    ''' Fm4: the food obligations and expenditures of the current month (sp_FIObligationCurr, chosen from process control)
    ''' count the state's instruments of the month's sets by food instrument type: issued with their obligation, and the
    ''' one paid in the month as redeemed and deobligated.
    ''' </summary>
    <Fact>
    Public Sub FoodObligationsCountTheMonthsIssuedAndRedeemedInstruments()
        Dim month As New Date(Today.Year, Today.Month, 1)
        Dim db = mServices.NewCentralHelper()
        db.ExecuteNonQuery(String.Format("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE, PARTICIPATIONDATE) VALUES (70791, '00000101', '010', '011', 'C', '{0:yyyy-MM-dd}', '{0:yyyyMM}')", month))
        db.ExecuteNonQuery(String.Format("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, PROGRAMCODE, FOODINSTRUMENTTYPE, OBLIGATIONAMT, PAIDAMT, PAIDDATE) VALUES (70791, 70791, '0', '10079', 30, 28, '{0:yyyy-MM-dd}')", month.AddDays(3)))
        db.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, PROGRAMCODE, FOODINSTRUMENTTYPE, OBLIGATIONAMT) VALUES (70792, 70791, '0', '10079', 25)")
        Dim data As New WIC.Reporting.ReportData()
        Dim xml As String = ServiceInstance.FinancialServices().GetFoodObligationExpenditureReportData(WIC.Common.InvokedFromTypeEnum.UserInterface, month.ToString("yyyyMM"), WIC.Common.StateOfficeReportEnum.State, "", "", "State WIC Office")
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(xml, CType(data, Object))

        Dim row As DataRow = data.GetReportData().Tables("ObligationsExpendituresCurrent").Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("FoodInstrumentType")) = "10079")
        Assert.Equal("State Total 2 55 1 30 1", String.Join(" ", row("RptLocation"), row("CountFIIssued"), CDbl(row("SumObligationAmt")), row("CountFIRedeemed"), CDbl(row("SumRedeemedAmt")), row("CountFIDeobligated")))
    End Sub

    ''' <summary>
    ''' Fm4: the obligation value of the fiscal year's outstanding instruments (049 ObligationValueForOutstandingFIsIssued,
    ''' by state) counts a month's unpaid, unexpired instrument as issued, pending and outstanding with its obligation.
    ''' </summary>
    <Fact>
    Public Sub TheObligationValueCountsTheMonthsOutstandingInstrument()
        Dim db = mServices.NewCentralHelper()
        db.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE, PARTICIPATIONDATE) VALUES (70801, '00000101', '010', '011', 'C', '2030-11-01', '203011')")
        db.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, PROGRAMCODE, FOODINSTRUMENTTYPE, OBLIGATIONAMT, EXPIRATIONDATE) VALUES (70801, 70801, '0', '10079', 25, '2099-12-31')")
        Dim data As New WIC.Reporting.ReportData()
        Dim xml As String = ServiceInstance.FinancialServices().GetObligationValueForOutstandingFIsIssued(WIC.Common.InvokedFromTypeEnum.UserInterface, "2031", WIC.Common.StateOfficeReportEnum.State, "", "", "State WIC Office")
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(xml, CType(data, Object))

        Dim row As DataRow = data.GetReportData().Tables("OblValueOutstanding_ttx").Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("ParticipationDate")) = "203011")
        Assert.Equal("State Total#ZZZ 1 1 1 25", String.Join(" ", row("RptLocation"), row("CumCountFIIssued"), row("CumCountFIPending"), row("CumCountFIOutstanding"), CDbl(row("CumSumObligationAmtOutstanding"))))
    End Sub

    ''' <summary>
    ''' Fm4: the close-out summary of a month (049 WICCloseoutSummary) holds the month's checks paid without issuance in one
    ''' row, whatever agencies and clinics their sets name.
    ''' </summary>
    <Fact>
    Public Sub TheCloseoutSummaryHoldsTheMonthsChecksPaidWithoutIssuanceInOneRow()
        Dim db = mServices.NewCentralHelper()
        db.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE) VALUES (70811, '00000101', '010', '011', 'C', '2032-05-02')")
        db.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, WICSTATUS, ISSUEDDATE) VALUES (70812, '00000102', '020', '021', 'C', '2032-05-02')")
        db.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, PROGRAMCODE, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE) VALUES (70811, 70811, '0', '10079', 20, '2032-05-10')")
        db.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, PROGRAMCODE, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE) VALUES (70812, 70812, '0', '10079', 30, '2032-05-11')")
        Dim data As New WIC.Reporting.ReportData()
        Dim xml As String = ServiceInstance.FinancialServices().GetWICCloseoutSummaryReportData(WIC.Common.InvokedFromTypeEnum.UserInterface, "203205", "State WIC Office")
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(xml, CType(data, Object))

        Dim row As DataRow = data.GetReportData().Tables("WICCloseoutSummary_ttx").Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("AGENCYNAME")) = "Paid Without Issuance")
        Assert.Equal("2 50", String.Join(" ", row("CHKCOUNTTOTAL"), CDbl(row("CHKAMTTOTAL"))))
    End Sub

End Class
