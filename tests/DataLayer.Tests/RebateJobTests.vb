' Exercises the rebate side of financial management against rows in the local database. One test
' saves a supplier, agreement, product and account transaction through FinancialManager and reads
' them back. The others insert rebate agreements, item prices, paid food instruments or finished
' invoices with SQL, then build or read invoices and reports and check the units and rebate
' dollars derived from those rows. The expected figures follow the rule stated in the supplier
' rebate test: units are the paid amount divided by the item's price, times the agreement's rebate
' per unit.
Imports WIC.FinancialManagement

''' <summary>
''' All tests in the class share one fixture instance; product, agreement and invoice ids differ
''' from test to test.
''' </summary>
Public Class RebateJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub ASupplierSavedWithItsAgreementProductAndAccountTransactionIsListedWithTheAgreementsDates()
        Dim supplier As New RebateSupplier()
        supplier.SupplierName = "Formula Maker"
        supplier.City = "Capital City"
        ' The returned supplier is kept; its SupplierId is what ties the agreement, product and
        ' transaction saved next to this supplier.
        supplier = New FinancialManager().SaveRebateSupplier(supplier)
        Dim agreement As New RebateAgreement()
        agreement.SupplierId = supplier.SupplierId
        agreement.AgreementTitle = "Infant formula 2025"
        agreement.EffectiveDate = #1/1/2025#
        agreement.ExpirationDate = #12/31/2025#
        ' Call discards the save's return value; only the stored rows matter to the checks below.
        Call New FinancialManager().SaveRebateAgreement(agreement)
        Dim product As New RebateManufacturerProduct()
        product.SupplierId = supplier.SupplierId
        product.UOMCode = "CN"
        product.ProductDescription = "Formula powder 12.9 oz"
        Call New FinancialManager().SaveRebateManufacturerProduct(product)
        Dim payment As New RebateAccountTransaction()
        payment.SupplierId = supplier.SupplierId
        payment.TransactionTypeCode = "P"
        payment.TransactionDate = #2/1/2025#
        payment.TransactionAmount = 150D
        Call New FinancialManager().SaveRebateAccountTransaction(payment)

        ' Filtering by SupplierId keeps the check to this supplier, however many others are
        ' listed; the list item is expected to carry the agreement's expiration date.
        Dim listed As RebateSupplierListItem = New FinancialManager().GetRebateSupplierListItems().Cast(Of RebateSupplierListItem)().Single(Function(s) s.SupplierId = supplier.SupplierId)
        Assert.Equal("Formula Maker", listed.SupplierName)
        Assert.Equal(#12/31/2025#, listed.ExpirationDTTM)
        ' Exactly one product is expected for the supplier.
        Assert.Equal(1, New FinancialManager().GetRebateManufacturerProducts(supplier.SupplierId, "").Count)
        Assert.Equal(150D, New FinancialManager().GetRebateAccountTransactions(supplier.SupplierId)(0).TransactionAmount)
        ' With an agreement, a product and a transaction saved against it, the supplier is
        ' expected to read as in use.
        Assert.True(New FinancialManager().IsSupplierInUse(supplier.SupplierId))
    End Sub

    <Fact>
    Public Sub AnInvoiceBuiltFromTheMonthsRedeemedFormulaHoldsItsUnitsAndRebateAndItsCoverLetterTheInfantCounts()
        Dim helper = mServer.NewHelper()
        ' Seed chain: product 1 is tied through agreement 7, schedule 1, to distribution item 101
        ' at 3.25 rebate per unit. Peer group 2 prices that item at 14.5 in its history, and two
        ' paid instruments in one set carry 4 and 6 units of it.
        For Each sql As String In {
            "INSERT INTO REBATEMFCTRPRODUCT (SUPPLIERID, PRODUCTID, BASEFOODCATEGORYID, UOMCD, PRODUCTDESC) VALUES (1, 1, 'IF', 'CN', 'Soy formula 12.9 oz')",
            "INSERT INTO REBATEAGREEMENT (SUPPLIERID, AGREEMENTID, AGREEMENTTITLE, EFFECTIVEDT, EXPIRATIONDT) VALUES (1, 7, 'Formula 2026', '10/01/2026', '09/30/2027')",
            "INSERT INTO REBATESCHEDULE (AGREEMENTID, SUPPLIERID, SCHEDULEID, ADJEFFECTIVEDT) VALUES (7, 1, 1, '10/01/2026')",
            "INSERT INTO REBATEAGREEMENTITEM (SUPPLIERID, AGREEMENTID, SCHEDULEID, PRODUCTID, REBATEPERUNIT) VALUES (1, 7, 1, 1, 3.25)",
            "INSERT INTO REBATEAGREEMENTITEMRX (SUPPLIERID, AGREEMENTID, SCHEDULEID, PRODUCTID, DISTRIBUTIONITEMID) VALUES (1, 7, 1, 1, 101)",
            "INSERT INTO PEERGROUPFOODITEMHISTORY (PEERGROUP, DISTRIBUTIONITEMID, CHANGEDTTIME, AVERAGEPRICE, OVERRIDEPRICE) VALUES (2, 101, '10/01/2026', 14.5, 0)",
            "INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, ISSUEDDATE, PARTICIPATIONDATE, COMPLIANCEBUY) VALUES (9001, '12/01/2026', '202612', 'N')",
            "INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, DELIVERYSYSTEMTYPE, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (90001, 9001, '1000001', 'C', 'F', 58, '12/10/2026', '101', 2)",
            "INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, DELIVERYSYSTEMTYPE, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, VENDORID, PEERGROUP) VALUES (90002, 9001, '1000002', 'C', 'F', 87, '12/11/2026', '101', 2)",
            "INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY) VALUES (90001, 101, 4)",
            "INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY) VALUES (90002, 101, 6)"}
            helper.ExecuteNonQuery(sql)
        Next

        ' BuildData builds the invoice for supplier 1 and the selected month and assigns
        ' InvoiceID, which the following objects rely on.
        Dim built As New SupplierRebateInvoiceData() With {.SupplierID = 1, .SelectedCCYYMM = "202612"}
        built.BuildData("tester", False)
        ' The breastfed and non-breastfed counts and the mail reference are first written to the
        ' invoice; the report object is then given the same values.
        Dim counts As New DBRebateInvoice() With {.InvoiceID = built.InvoiceID, .NbrBreastfed = 4, .NbrNonBreastfed = 7, .ExpressMailRef = "EM123456US"}
        counts.UpdateNumberBreastfed()
        Dim report As New RptRebateInvoice() With {.InvoiceID = built.InvoiceID, .NumberBreastfed = 4, .NumberNonBreastfed = 7, .ExpressMailRef = "EM123456US"}
        Dim table As String = ""
        ' The same table string is handed to both report calls.
        Dim invoice As DataTable = report.GetRebateInvoiceReportData(table).GetReportData().Tables(0)
        Dim letter As DataRow = report.GetPrintCoverLetterReportData(table).GetReportData().Tables(0).Rows(0)

        Assert.NotEqual(0, built.InvoiceID)
        ' Worked numbers: 58 / 14.5 = 4 units and 87 / 14.5 = 6 units, and 10 units at 3.25 gives
        ' 32.5. Rows with a null CurRebateDollars count as zero in the sum.
        Assert.Equal(32.5D, invoice.Rows.Cast(Of DataRow)().Sum(Function(r) If(IsDBNull(r("CurRebateDollars")), 0D, CDec(r("CurRebateDollars")))))
        ' The cover letter carries the breastfed count saved above, with the mail reference under
        ' REFERENCE.
        Assert.Equal(4L, CLng(letter("NBR_BREASTFED")))
        Assert.Equal("EM123456US", letter("REFERENCE"))
        ' The invoice's accounting period is the selected year and month, written month first.
        Assert.Equal("12/2026", New FinancialManager().GetRebateInvoiceInfo(built.InvoiceID).RebateInvoice.AccountingPeriod)
    End Sub

    ''' <summary>Fm4 supplier rebate report (049 SupplierRebate over GetSupplierRebate): the month's paid formula checks.</summary>
    <Fact>
    Public Sub TheSupplierRebateReportCountsTheMonthsPaidFormulaAtTheAgreementsRebate()
        Dim helper = mServer.NewHelper()
        ' The same chain for product 8 and item 102, but priced from PEERGROUPFOODITEM at 15 in
        ' peer group 1, with one paid instrument of 45 carrying 4 units.
        For Each sql As String In {
            "INSERT INTO REBATEMFCTRPRODUCT (SUPPLIERID, PRODUCTID, BASEFOODCATEGORYID, UOMCD, PRODUCTDESC) VALUES (1, 8, 'IF', 'CN', 'Milk formula 12.4 oz')",
            "INSERT INTO REBATEAGREEMENT (SUPPLIERID, AGREEMENTID, AGREEMENTTITLE, EFFECTIVEDT, EXPIRATIONDT) VALUES (1, 8, 'Formula 2026', '10/01/2026', '09/30/2027')",
            "INSERT INTO REBATESCHEDULE (AGREEMENTID, SUPPLIERID, SCHEDULEID, ADJEFFECTIVEDT) VALUES (8, 1, 1, '10/01/2026')",
            "INSERT INTO REBATEAGREEMENTITEM (SUPPLIERID, AGREEMENTID, SCHEDULEID, PRODUCTID, REBATEPERUNIT) VALUES (1, 8, 1, 8, 2.5)",
            "INSERT INTO REBATEAGREEMENTITEMRX (SUPPLIERID, AGREEMENTID, SCHEDULEID, PRODUCTID, DISTRIBUTIONITEMID) VALUES (1, 8, 1, 8, 102)",
            "INSERT INTO PEERGROUPFOODITEM (PEERGROUP, DISTRIBUTIONITEMID, AVERAGEPRICE, OVERRIDEPRICE) VALUES (1, 102, 15, 0)",
            "INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, ISSUEDDATE, PARTICIPATIONDATE, COMPLIANCEBUY) VALUES (9011, '11/01/2026', '202611', 'N')",
            "INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, DELIVERYSYSTEMTYPE, FOODINSTRUMENTTYPE, PAIDAMT, PAIDDATE, PEERGROUP) VALUES (90011, 9011, '1000011', 'C', 'F', 45, '11/10/2026', 1)",
            "INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, ITEMQUANTITY) VALUES (90011, 102, 4)"}
            helper.ExecuteNonQuery(sql)
        Next

        Dim report As New SupplierRebate() With {.SelectedYearMonth = "202611", .SupplierID = 1, .ReportHeading = "Supplier rebate"}
        ' Single fails unless the selected month yields exactly one report row for this supplier.
        Dim row As DataRow = report.GetReportData(True, False).GetReportData().Tables(0).Rows.Cast(Of DataRow)().Single()

        ' $45 paid at $15 an item: 3 units of the 4 on the check, at $2.50 each.
        Assert.Equal(3L, CLng(row("CalculatedUnitsPurchased")))
        ' 3 units at 2.5 each gives 7.5.
        Assert.Equal(7.5D, CDec(row("RebateDollars")))
        ' With the two flags swapped, the report has no rows for this data.
        Assert.Equal(0, report.GetReportData(False, True).GetReportData().Tables(0).Rows.Count)
    End Sub

    ''' <summary>A balance-forward transaction, which Add writes without an invoice id, is listed (049 DBRebateAcctTran.GetListBalFwd).</summary>
    <Fact>
    Public Sub ABalanceForwardTransactionAddedWithoutAnInvoiceIsListedWithItsAmount()
        ' Supplier 9031 is used by no other test here, and the transaction date is passed as a
        ' string.
        Dim added As New DBRebateAcctTran() With {.SupplierID = 9031, .TranTypeCd = DBRebateAcctTran.gsEXTERNALID_REBATE_ACCT_TRANS_BALANCEFWD, .TranDt = "12/01/2026", .TranAmt = 40, .Remarks = "Balance forward"}
        added.Add()
        ' A second object with only the supplier and type set does the listing, so the read does
        ' not use the object that added the row.
        Dim listed As New DBRebateAcctTran() With {.SupplierID = 9031, .TranTypeCd = DBRebateAcctTran.gsEXTERNALID_REBATE_ACCT_TRANS_BALANCEFWD}

        Assert.True(listed.GetListBalFwd())
        Dim row As DBRebateAcctTrans = CType(listed.REBATE_ACCOUNT_TRANSACTIONs(1), DBRebateAcctTrans)
        ' InvoiceID reads back as 0 for the row that was added without one.
        Assert.Equal(0, row.InvoiceID)
        Assert.Equal(40.0, row.TranAmt)
    End Sub

    ''' <summary>An invoice item is named after its own product, whatever the product's id (049 FinancialManager.GetRebateInvoiceInfo).</summary>
    <Fact>
    Public Sub AnInvoiceItemIsNamedAfterItsOwnProduct()
        Dim helper = mServer.NewHelper()
        ' The invoice item names product 5 directly, and the invoice id is the same number as the
        ' supplier id.
        For Each sql As String In {
            "INSERT INTO REBATESUPPLIER (SUPPLIERID, SUPPLIERNAME) VALUES (9032, 'Soy Foods')",
            "INSERT INTO REBATEMFCTRPRODUCT (SUPPLIERID, PRODUCTID, BASEFOODCATEGORYID, UOMCD, PRODUCTDESC) VALUES (9032, 5, 'IF', 'CN', 'Soy formula 12.9 oz')",
            "INSERT INTO REBATEINVOICE (INVOICEID, SUPPLIERID, INVOICEDT, REDEEMEDYR, REDEEMEDMO) VALUES (9032, 9032, '12/15/2026', 2026, 11)",
            "INSERT INTO REBATEINVOICEITEM (INVOICEID, INVOICESEQ, SUPPLIERID, PRODUCTID, ISSUEYR, ISSUEMO, REBATEPERUNIT, UNITS) VALUES (9032, 1, 9032, 5, 2026, 11, 2.5, 3)"}
            helper.ExecuteNonQuery(sql)
        Next

        Dim info As RebateInvoiceInfo = New FinancialManager().GetRebateInvoiceInfo(9032)

        ' ProductName is expected to come from the product row whose id matches the item's product
        ' id.
        Assert.Equal("Soy formula 12.9 oz", info.RebateInvoiceItems(0).ProductName)
    End Sub

    ''' <summary>An invoice that adjusts an earlier one shows the earlier invoice's units on its item line (049 RptRebateInvoice).</summary>
    <Fact>
    Public Sub AnAdjustingInvoiceShowsTheUnitsOfTheInvoiceItAdjusts()
        Dim helper = mServer.NewHelper()
        ' Invoice 9041 bills 3 units at 2.5, which is 7.5. Invoice 9042 adjusts it: its item
        ' carries 5 units, its invoice units are 2 and its amount is 5 (2 × 2.5), so its balance
        ' runs from 7.5 to 12.5.
        For Each sql As String In {
            "INSERT INTO REBATESUPPLIER (SUPPLIERID, SUPPLIERNAME) VALUES (9041, 'Formula Maker')",
            "INSERT INTO REBATEMFCTRPRODUCT (SUPPLIERID, PRODUCTID, BASEFOODCATEGORYID, UOMCD, PRODUCTDESC) VALUES (9041, 6, 'IF', 'CN', 'Milk formula 12.4 oz')",
            "INSERT INTO REBATEINVOICE (INVOICEID, SUPPLIERID, INVOICEDT, REDEEMEDYR, REDEEMEDMO, INVOICEUNITS, INVOICEAMT, INVOICEBEGINBAL, INVOICEENDBAL) VALUES (9041, 9041, '11/05/2026', 2026, 10, 3, 7.5, 0, 7.5)",
            "INSERT INTO REBATEINVOICEITEM (INVOICEID, INVOICESEQ, SUPPLIERID, AGREEMENTID, SCHEDULEID, PRODUCTID, ISSUEYR, ISSUEMO, REBATEPERUNIT, UNITS) VALUES (9041, 1, 9041, 9, 1, 6, 2026, 10, 2.5, 3)",
            "INSERT INTO REBATEINVOICE (INVOICEID, SUPPLIERID, INVOICEDT, REDEEMEDYR, REDEEMEDMO, ADJTOINVOICEID, INVOICEUNITS, INVOICEAMT, INVOICEBEGINBAL, INVOICEENDBAL, NBRBREASTFED, NBRNONBREASTFED, EXPRESSMAILREF) VALUES (9042, 9041, '12/05/2026', 2026, 10, 9041, 2, 5, 7.5, 12.5, 1, 2, 'EM1')",
            "INSERT INTO REBATEINVOICEITEM (INVOICEID, INVOICESEQ, SUPPLIERID, AGREEMENTID, SCHEDULEID, PRODUCTID, ISSUEYR, ISSUEMO, REBATEPERUNIT, UNITS) VALUES (9042, 1, 9041, 9, 1, 6, 2026, 10, 2.5, 5)"}
            helper.ExecuteNonQuery(sql)
        Next

        ' The report is built for the adjusting invoice, with the counts and reference stored on
        ' that invoice.
        Dim report As New RptRebateInvoice() With {.InvoiceID = 9042, .NumberBreastfed = 1, .NumberNonBreastfed = 2, .ExpressMailRef = "EM1"}
        Dim table As String = ""
        Dim invoice As DataTable = report.GetRebateInvoiceReportData(table).GetReportData().Tables(0)

        ' Takes the first row with LineType "1" that belongs to invoice 9042, the adjusting
        ' invoice.
        Dim line As DataRow = invoice.Rows.Cast(Of DataRow)().First(Function(r) CStr(r("LineType")) = "1" AndAlso CLng(r("Invoice_Nbr")) = 9042)
        ' Expected: 3 original units from invoice 9041, 5 current units from the item of 9042, and
        ' 5 − 3 = 2 adjusting units.
        Assert.Equal("3 5 2", String.Join(" ", CLng(line("OrigCalculatedUnitsPurchased")), CLng(line("CurCalculatedUnitsPurchased")), CLng(line("AdjCalculatedUnitsPurchased"))))
    End Sub

End Class
