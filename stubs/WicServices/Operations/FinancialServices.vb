' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.FinancialServices: the operations of FinancialServices that no manager serves, written from their callers
' (038 FinancialManagement): printing a rebate invoice asks whether the supplier has an invoice for the period
' (049 DBRebateInvoice), builds the invoice (049 SupplierRebateInvoiceData) with its breastfed counts, and gets the
' invoice's and its cover letter's report data (049 RptRebateInvoice) in two calls joined by the invoice table's name;
' the FNS-798 workbook's queries (049 FinancialManager.GetDataset) as text; the supplier rebate report (049 SupplierRebate);
' the fund management summary (049 FundMgmtSummary) of a federal fiscal year and natural account; the food obligations and
' expenditures of a month (049 FoodObligationsExpenditures); the obligation value of the fiscal year's outstanding
' instruments (049 ObligationValueForOutstandingFIsIssued) and the close-out summary of a month (049 WICCloseoutSummary);
' the state office's Agency Check Audit Report (062 frmAgencyDateRangeWithExcelReportDialog), which nothing in the tree
' fills: the agency's instruments issued in a range and their participants, into 049 dsAgencyVoucherAudit;
' the food instruments rejected for payment in a month (the rejections the bank paid file saves, 041 ProcessBankingFile),
' as the report's typed data set (049 dsFIRejectedForPayment) holds them.

Imports WIC.FinancialManagement

Namespace Global.WicServicesStandIn.Operations

    Public Class FinancialServices
        Inherits WIC.Common.BusinessManagerBase

        ''' <summary>
        ''' The supplier's latest other invoice of the redemption month and year given (frmPrintRebateInvoice): its id,
        ''' month and year come back, all 0 when there is none, so the caller finds the period it asked for only when
        ''' an invoice exists.
        ''' </summary>
        Public Function CheckForPreviousInvoiceThisPeriod(ByVal supplierId As Integer, ByRef invoiceId As Integer, ByRef month As Integer, ByRef year As Integer) As Boolean
            Dim invoice As New DBRebateInvoice()
            invoice.SupplierID = supplierId
            invoice.InvoiceID = invoiceId
            invoice.RedeemedMo = month
            invoice.RedeemedYr = year
            Dim previous As DBRebateInvoice = invoice.CheckForPreviousInvoiceThisPeriod()
            invoiceId = previous.InvoiceID
            month = previous.RedeemedMo
            year = previous.RedeemedYr
            Return previous.InvoiceID <> 0
        End Function

        ''' <summary>
        ''' Builds the supplier's invoice of the period (yyyymm; an adjustment of the previous invoice when checked) from
        ''' the redeemed food instruments and writes the counts and express mail reference on it; its id comes back
        ''' (0 when nothing was redeemed).
        ''' </summary>
        Public Sub UpdateNumberBreastfed(ByVal supplierId As Integer, ByVal prevInvoiceId As Integer, ByVal nbrBreastfed As Integer, ByVal nbrNonBreastfed As Integer, ByVal expressMailReference As String, ByVal selectedAccountingPeriod As String, ByVal userId As String, ByVal isChecked As Boolean, ByRef InvoiceID As Long)
            Dim data As New SupplierRebateInvoiceData()
            data.SupplierID = supplierId
            data.PreviousInvoiceID = prevInvoiceId
            data.SelectedCCYYMM = selectedAccountingPeriod
            data.BuildData(userId, isChecked)
            InvoiceID = data.InvoiceID
            Dim invoice As New DBRebateInvoice()
            invoice.InvoiceID = data.InvoiceID
            invoice.NbrBreastfed = nbrBreastfed
            invoice.NbrNonBreastfed = nbrNonBreastfed
            invoice.ExpressMailRef = expressMailReference
            invoice.UpdateNumberBreastfed()
        End Sub

        ''' <summary>The invoice's report data; its table's name comes back for the cover letter's call.</summary>
        Public Function GetRebateInvoiceReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal invoiceId As Integer, ByVal selectedMonthYear As String, ByVal numberOfBreastfed As Integer, ByVal numberOfNonBeastfed As Integer, ByVal expressMailRef As String, ByVal reportHeading As String, ByRef invoiceTableName As String) As WIC.Reporting.ReportData
            Return Invoice(invoiceId, numberOfBreastfed, numberOfNonBeastfed, expressMailRef, reportHeading).GetRebateInvoiceReportData(invoiceTableName)
        End Function

        ''' <summary>The cover letter's report data from the invoice table of the previous call, which it drops.</summary>
        Public Function GetPrintCoverLetterReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal invoiceId As Integer, ByVal selectedMonthYear As String, ByVal numberOfBreastfed As Integer, ByVal numberOfNonBeastfed As Integer, ByVal expressMailRef As String, ByVal reportHeading As String, ByRef invoiceTableName As String) As WIC.Reporting.ReportData
            Return Invoice(invoiceId, numberOfBreastfed, numberOfNonBeastfed, expressMailRef, reportHeading).GetPrintCoverLetterReportData(invoiceTableName)
        End Function

        ''' <summary>
        ''' The rows of a statement's query (038 ExcelFNS798) as the Translator's text of the report data, which the
        ''' workbook reads from the Object its proxy answers.
        ''' </summary>
        Public Function GetDataset(ByVal SQLText As String) As String
            Return Answers.ToText(New FinancialManager().GetDataset(SQLText))
        End Function

        ''' <summary>The supplier rebate report of the month (yyyymm) for the supplier (049 SupplierRebate).</summary>
        Public Function GetSupplierRebateReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal selectedSupplierId As Integer, ByVal reportHeading As String, ByVal includeChecks As Boolean, ByVal includeEbt As Boolean) As WIC.Reporting.ReportData
            Return New SupplierRebate() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth, .SupplierID = selectedSupplierId, .ReportHeading = reportHeading}.GetReportData(includeChecks, includeEbt)
        End Function

        ''' <summary>
        ''' The fund management summary of the federal fiscal year and natural account chosen (049 FundMgmtSummary): the
        ''' federal year and the two state years it spans run from the start months of process control's current federal
        ''' and state years, the federal one from the year before the one chosen; each state year is named by the year it ends in.
        ''' </summary>
        Public Function GetFundManagementSummaryReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedFederalFiscalYear As String, ByVal selectedNaturalAccount As Integer, ByVal naturalAccountName As String, ByVal reportHeading As String) As WIC.Reporting.ReportData
            Dim control As WIC.Utilities.ProcessControl = New WIC.Utilities.SystemManager().GetProcessControlInformation()
            Dim year As Integer = CInt(selectedFederalFiscalYear)
            Dim fedStart As New Date(year - 1, control.FederalCurrentYearStartDate.Month, 1)
            Dim priorStart As New Date(year - 1, control.StateCurrentYearStartDate.Month, 1)
            Dim afterStart As Date = priorStart.AddYears(1)
            Dim report As New FundMgmtSummary() With {.InvokedFrom = invokedFrom, .ReportHeading = reportHeading, .FedFiscalYr = selectedFederalFiscalYear, .NaturalAcctCode = selectedNaturalAccount, .NaturalAccountName = naturalAccountName}
            report.FedFiscalStartCYM = fedStart.ToString("yyyyMM")
            report.FedFiscalStopCYM = fedStart.AddMonths(11).ToString("yyyyMM")
            report.StateFiscalYrPrior = priorStart.AddMonths(11).ToString("yyyy")
            report.StateFiscalPriorStartCYM = priorStart.ToString("yyyyMM")
            report.StateFiscalPriorStopCYM = priorStart.AddMonths(11).ToString("yyyyMM")
            report.StateFiscalYrAfter = afterStart.AddMonths(11).ToString("yyyy")
            report.StateFiscalAfterStartCYM = afterStart.ToString("yyyyMM")
            report.StateFiscalAfterStopCYM = afterStart.AddMonths(11).ToString("yyyyMM")
            Return report.GetReportData()
        End Function

        ''' <summary>
        ''' The food obligations and expenditures of the month (yyyymm) for the clinic, agency or state chosen (049
        ''' FoodObligationsExpenditures, which picks the current, prior or closeout month's procedure from process control).
        ''' </summary>
        Public Function GetFoodObligationExpenditureReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportType As WIC.Common.StateOfficeReportEnum, ByVal AgencyId As String, ByVal ClinicId As String, ByVal reportHeading As String) As WIC.Reporting.ReportData
            Return New FoodObligationsExpenditures() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth, .ReportBy = reportType, .AgencyId = AgencyId, .ServiceSiteId = ClinicId, .ReportHeading = reportHeading}.GetReportData()
        End Function

        ''' <summary>The obligation value of the instruments issued and outstanding in the fiscal year, by clinic, agency or state.</summary>
        Public Function GetObligationValueForOutstandingFIsIssued(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal fiscalYear As String, ByVal reportType As WIC.Common.StateOfficeReportEnum, ByVal AgencyId As String, ByVal ClinicId As String, ByVal reportHeading As String) As WIC.Reporting.ReportData
            Return New ObligationValueForOutstandingFIsIssued() With {.InvokedFrom = invokedFrom, .FiscalYear = CInt(fiscalYear), .ReportBy = reportType, .AgencyId = AgencyId, .ServiceSiteId = ClinicId, .ReportHeading = reportHeading}.GetReportData()
        End Function

        ''' <summary>The close-out summary of the month (yyyymm) by clinic, agency and state (049 WICCloseoutSummary).</summary>
        Public Function GetWICCloseoutSummaryReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String) As WIC.Reporting.ReportData
            Return New WICCloseoutSummary() With {.InvokedFrom = invokedFrom, .SelectedYearMonth = selectedYearMonth, .ReportHeading = reportHeading}.GetReportData()
        End Function

        ''' <summary>
        ''' The Agency Check Audit Report (062 frmAgencyDateRangeWithExcelReportDialog): each food instrument of the benefit
        ''' sets the agency's clinics issued from StartDate to EndDate, with its participant, her household and its latest
        ''' income screening, the issuing clinic and staff member and whether it was voided; and each participant issued in
        ''' the range once (her latest issuance), the two tables of 049 dsAgencyVoucherAudit the window reads.
        ''' </summary>
        Public Function LoadAgencyVoucherAudit(ByVal Agencyid As String, ByVal StartDate As Date, ByVal EndDate As Date) As dsAgencyVoucherAudit
            Dim data As New dsAgencyVoucherAudit()
            Const Columns As String = "s.SERVICESITENAME AS ClinicName, m.STATEWICID AS MemberID, m.HOUSEHOLDID AS HouseholdID, " &
                "CAST(h.HOUSEHOLDSIZE AS varchar(5)) AS HouseholdSize, h.ADDRESS AS HouseholdAddress, h.MAILCITY AS HouseholdCity, {0}, " &
                "c.NAME AS HouseholdCounty, CAST(ic.ANNUALAMOUNT AS varchar(20)) AS {1}, strftime('%m/%d/%Y', m.DATEOFBIRTH) AS DateOfBirth, " &
                "m.GENDER AS Gender, m.MEDICAID AS {2}, strftime('%m/%d/%Y', m.CERTSTARTDATE) AS CertStartDate, " &
                "strftime('%m/%d/%Y', fs.ISSUEDDATE) AS IssueDate, fs.CREATEUSERID AS StaffID, " &
                "CASE WHEN f.VOIDEDDATE IS NULL THEN 'N' ELSE 'Y' END AS VoidFlag, strftime('%m/%d/%Y', f.VOIDEDDATE) AS VoidDate "
            Const Tables As String = "FROM FOODINSTRUMENT f JOIN FOODINSTRUMENTSET fs ON fs.FOODINSTRUMENTSETID = f.FOODINSTRUMENTSETID " &
                "JOIN MEMBER m ON m.STATEWICID = fs.STATEWICID LEFT JOIN HOUSEHOLD h ON h.HOUSEHOLDID = m.HOUSEHOLDID " &
                "LEFT JOIN COUNTY c ON c.COUNTYCD = h.COUNTYCD LEFT JOIN SERVICESITE s ON s.AGENCYID = fs.AGENCYID AND s.SERVICESITEID = fs.SERVICESITEID " &
                "LEFT JOIN INCOMECONTACT ic ON ic.STATEWICID = m.STATEWICID AND ic.SCREENDATE = (SELECT MAX(i2.SCREENDATE) FROM INCOMECONTACT i2 WHERE i2.STATEWICID = m.STATEWICID) " &
                "WHERE fs.AGENCYID = @p0 AND fs.ISSUEDDATE >= @p1 AND fs.ISSUEDDATE < @p2 "
            Fill(data.Tables("AgencyVouchersAudit"), "SELECT f.SERIALNO AS VoucherSerialNumber, " & String.Format(Columns, "h.ZIPCODE AS HouseholdZip", "IncomeAmount", "MedicalAid") &
                 ", s.SERVICESITENAME AS IssueClinic " & Tables & "ORDER BY fs.ISSUEDDATE, f.SERIALNO", Agencyid, StartDate.Date, EndDate.Date.AddDays(1))
            Fill(data.Tables("VoucherAuditParticipants"), "SELECT " & String.Format(Columns, "h.ZIPCODE AS HouseholdZipCode", "AnnualIncome", "Medicaid") & Tables &
                 "AND fs.ISSUEDDATE = (SELECT MAX(f2s.ISSUEDDATE) FROM FOODINSTRUMENTSET f2s WHERE f2s.STATEWICID = fs.STATEWICID AND f2s.AGENCYID = @p0 AND f2s.ISSUEDDATE >= @p1 AND f2s.ISSUEDDATE < @p2) " &
                 "AND f.FOODINSTRUMENTID = (SELECT MIN(f3.FOODINSTRUMENTID) FROM FOODINSTRUMENT f3 WHERE f3.FOODINSTRUMENTSETID = fs.FOODINSTRUMENTSETID) " &
                 "ORDER BY s.SERVICESITENAME, m.STATEWICID", Agencyid, StartDate.Date, EndDate.Date.AddDays(1))
            Return data
        End Function

        ''' <summary>Fills a table of a typed DataSet from a query whose values @p0, @p1 ... are given.</summary>
        Private Sub Fill(ByVal table As DataTable, ByVal sql As String, ParamArray ByVal values() As Object)
            Try
                Using command As New SqlClient.SqlCommand(sql, CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection)), adapter As New SqlClient.SqlDataAdapter(command)
                    For i As Integer = 0 To values.Length - 1
                        command.Parameters.AddWithValue("@p" & i, values(i))
                    Next
                    adapter.Fill(table)
                End Using
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
        End Sub

        ''' <summary>
        ''' The food instruments rejected for payment in the month (yyyymm): each rejection of the month with its instrument,
        ''' the set it was issued in, its agency and the rejection reason's name, by agency, clinic and serial number.
        ''' </summary>
        Public Function GetFIRejectedForPaymentReportData(ByVal invokedFrom As WIC.Common.InvokedFromTypeEnum, ByVal selectedYearMonth As String, ByVal reportHeading As String) As WIC.Reporting.ReportData
            Dim start As New Date(CInt(selectedYearMonth.Substring(0, 4)), CInt(selectedYearMonth.Substring(4, 2)), 1)
            Dim data As New dsFIRejectedForPayment()
            Dim sql As String = "SELECT FIS.AGENCYID AS AgencyId, A.NAME AS AgencyName, FIS.SERVICESITEID AS ServiceSiteId, FI.SERIALNO AS SerialNo, " &
                "FI.FOODINSTRUMENTTYPE AS FoodInstrumentType, FIS.STATEWICID AS StateWicId, FIS.WICSTATUS AS WicStatus, FIS.PRIORITY AS Priority, " &
                "FIS.PARTICIPATIONDATE AS ParticipationDate, FIS.ISSUEDDATE AS IssueDate, R.REJECTIONDATE AS RejectedDate, R.REJECTIONCODE AS RejectionCode, " &
                "RD.DESCRIPTION AS RejectedReason FROM FOODINSTRUMENTREJECTION R JOIN FOODINSTRUMENT FI ON FI.FOODINSTRUMENTID = R.FOODINSTRUMENTID " &
                "LEFT JOIN FOODINSTRUMENTSET FIS ON FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID LEFT JOIN AGENCY A ON A.AGENCYID = FIS.AGENCYID " &
                "LEFT JOIN REFERENCEDICTIONARY RD ON RD.CATEGORY = 'REJECTREASON' AND RD.EXTERNALID = R.REJECTIONCODE " &
                "WHERE R.REJECTIONDATE >= @p0 AND R.REJECTIONDATE < @p1 ORDER BY FIS.AGENCYID, FIS.SERVICESITEID, FI.SERIALNO"
            Fill(data.Tables("FoodInstrument"), sql, start, start.AddMonths(1))
            Dim report As New WIC.Reporting.ReportData()
            report.SetReportParameters(New WIC.Reporting.ReportParameter() {New WIC.Reporting.ReportParameter() With {.Name = "RPTHEADING", .Value = reportHeading}, New WIC.Reporting.ReportParameter() With {.Name = "SELECTEDMONTH", .Value = start.ToString("MM/yyyy")}})
            report.SetReportData(data)
            Return report
        End Function

        Private Shared Function Invoice(ByVal invoiceId As Integer, ByVal numberOfBreastfed As Integer, ByVal numberOfNonBeastfed As Integer, ByVal expressMailRef As String, ByVal reportHeading As String) As RptRebateInvoice
            Return New RptRebateInvoice() With {.InvoiceID = invoiceId, .NumberBreastfed = numberOfBreastfed, .NumberNonBreastfed = numberOfNonBeastfed, .ExpressMailRef = expressMailRef, .ReportHeading = reportHeading}
        End Function

    End Class

End Namespace
