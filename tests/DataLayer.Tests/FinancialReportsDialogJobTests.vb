Imports FinancialManagement
Imports WIC.ServiceAgents

''' <summary>
''' FinancialManagement's Reports dialog (038 frmGenerateReports, Fm4) on the shipped data: the fund budget's fund list,
''' the rebate projection and supplier rebate workbooks, the food instruments rejected for payment and the obligation
''' value's report file, through the dialogs' and workbooks' classes against the central web services stand-in.
''' </summary>
Public Class FinancialReportsDialogJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    ''' <summary>Fm4 Fund Budget: the dialog's fund list (the funds of class A) offers the shipped agency budget fund.</summary>
    <Fact>
    Public Sub TheFundBudgetDialogOffersTheShippedAgencyBudgetFund()
        Using dialog As New frmGenerateFundBudget()
            GetType(frmGenerateFundBudget).GetMethod("LoadFunds", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dialog, Nothing)
            Dim funds As Windows.Forms.ComboBox = CType(dialog.Controls.Find("cboFund", True).Single(), Windows.Forms.ComboBox)
            funds.SelectedIndex = 0

            Assert.Equal(3, dialog.FundID)
            Assert.Equal("Agency budget", dialog.FundName)
        End Using
    End Sub

    ''' <summary>
    ''' Fm4 Rebate Projection: once the bank has paid the month's shipped formula checks (three checks of nine cans, paid
    ''' 48.00 each at peer group 1's 16.00 a can), the workbook (statement 10004's template) lists the formula's three cans a
    ''' check (the powder formula's, 144.00 paid) at the agreement's rebate of 4.00 a can.
    ''' </summary>
    <Fact>
    Public Sub TheRebateProjectionWorkbookHoldsTheMonthsPaidFormula()
        Dim month As New Date(Today.Year, Today.Month, 1)
        mServices.NewCentralHelper().ExecuteNonQuery(String.Format("UPDATE FOODINSTRUMENT SET PAIDAMT = 48, PAIDDATE = '{0:yyyy-MM-dd}', PEERGROUP = 1 WHERE FOODINSTRUMENTSETID = 70011", month.AddDays(2)))

        Dim workbook As String = WriteWorkbook(Sub() Call New ExcelRebateProjection().CreateSpreadSheet(month.ToString("yyyyMM"), "A", 0, "Infant formula"))

        Assert.Contains(">Infant formula, powder<", workbook)
        Assert.Contains(">144<", workbook)
        Assert.Contains(">9<", workbook)
        Assert.Contains(">4<", workbook)
    End Sub

    ''' <summary>
    ''' Fm4 Rebate Projection for a category other than infant formula: a paid milk check (ten gallons, paid 37.00 at peer
    ''' group 1's 3.70 a gallon) is listed once with its own food item, and the workbook is written.
    ''' </summary>
    <Fact>
    Public Sub TheRebateProjectionWorkbookOfANonFormulaCategoryHoldsTheMonthsPaidMilk()
        Dim central = mServices.NewCentralHelper()
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, ISSUEDDATE, PARTICIPATIONDATE, COMPLIANCEBUY) VALUES (9811, '2025-03-01', '202503', 'N')")
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO, DELIVERYSYSTEMTYPE, PROGRAMCODE, PAIDAMT, PAIDDATE, PEERGROUP) VALUES (98111, 9811, '9811001', 'C', '0', 37, '2025-03-10', 1)")
        central.ExecuteNonQuery("INSERT INTO FOODINSTRUMENTITEM (FOODINSTRUMENTID, DISTRIBUTIONITEMID, FOODITEMID, ITEMQUANTITY) VALUES (98111, 201, 101, 10)")
        central.ExecuteNonQuery("INSERT INTO PEERGROUPFOODITEMHISTORY (PEERGROUP, DISTRIBUTIONITEMID, CHANGEDTTIME, AVERAGEPRICE, OVERRIDEPRICE) VALUES ('1', 201, '20240101 00:00:00', 3.7, 0)")

        Dim workbook As String = WriteWorkbook(Sub() Call New ExcelRebateProjection().CreateSpreadSheet("202503", "1", 0, "Milk"))

        Assert.Contains(">Milk, gallon<", workbook)
        Assert.Contains(">37<", workbook)
        Assert.DoesNotContain(">Cereal<", workbook)
    End Sub

    ''' <summary>
    ''' Fm4 Supplier Rebate Report, Save as Spreadsheet: in a state without EBT (the dialog hides its check/EBT choice) the
    ''' report takes the checks, and the workbook (statement 44444's template) of the supplier's month holds its product
    ''' and, summed from the month's totals, the rebate of the formula paid (three checks paid 48.00 at 16.00 a can: nine
    ''' cans at 4.00).
    ''' </summary>
    <Fact>
    Public Sub TheSupplierRebateSpreadsheetHoldsTheMonthsRebate()
        Dim month As New Date(Today.Year, Today.Month, 1)
        mServices.NewCentralHelper().ExecuteNonQuery(String.Format("UPDATE FOODINSTRUMENT SET PAIDAMT = 48, PAIDDATE = '{0:yyyy-MM-dd}', PEERGROUP = 1 WHERE FOODINSTRUMENTSETID = 70011", month.AddDays(2)))
        Dim data As New WIC.Reporting.ReportData()
        Using dialog As New frmGenerateSupplierRebateReport(False)
            GetType(frmGenerateSupplierRebateReport).GetMethod("frmGenerateSupplierRebateReport_Load", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dialog, {dialog, EventArgs.Empty})
            Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(ServiceInstance.FinancialServices().GetSupplierRebateReportData(WIC.Common.InvokedFromTypeEnum.UserInterface, month.ToString("yyyyMM"), 1, "State WIC Office", dialog.IncludeChecks, dialog.IncludeEbt), CType(data, Object))
        End Using

        Dim workbook As String = WriteWorkbook(Sub() Call New ExcelSupplierRebate() With {.ReportData = data}.CreateSpreadSheet(month.ToString("yyyyMM"), 1))

        Assert.Contains("Milk-based infant formula powder, 12 oz", workbook)
        Assert.Contains(">Total Supplier Rebate<", workbook)
        Assert.Contains(">36<", workbook)
    End Sub

    ''' <summary>Fm4 Supplier Rebate Report, Display on Screen (the dialog's default): the report goes to the viewer.</summary>
    <Fact>
    Public Sub TheSupplierRebateReportShownOnScreenGoesToTheViewer()
        Using dialog As New frmGenerateSupplierRebateReport(False)
            Assert.Equal(WIC.Reporting.OutputDestination.Viewer, dialog.ReportDestination)
        End Using
    End Sub

    ''' <summary>
    ''' Fm4 Food Instruments Rejected for Payment: a shipped formula check the bank rejected in the month (the rejection the
    ''' paid file saves) is listed with its clinic and the rejection reason's name.
    ''' </summary>
    <Fact>
    Public Sub TheRejectedForPaymentReportListsTheMonthsRejectedCheck()
        Dim month As New Date(Today.Year, Today.Month, 1)
        mServices.NewCentralHelper().ExecuteNonQuery(String.Format("INSERT INTO FOODINSTRUMENTREJECTION (FOODINSTRUMENTID, REJECTIONDATE, REJECTIONCODE) VALUES (70013, '{0:yyyy-MM-dd}', '1')", month.AddDays(4)))
        Dim data As New WIC.Reporting.ReportData()
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(ServiceInstance.FinancialServices().GetFIRejectedForPaymentReportData(WIC.Common.InvokedFromTypeEnum.UserInterface, month.ToString("yyyyMM"), "State WIC Office"), CType(data, Object))

        Dim row As DataRow = data.GetReportData().Tables("FoodInstrument").Rows.Cast(Of DataRow)().Single()
        Assert.Equal("60000013 011 00000101 Missing signature", String.Join(" ", row("SerialNo"), row("ServiceSiteId"), row("StateWicId"), row("RejectedReason")))
    End Sub

    ''' <summary>Fm4 Obligation Value for Outstanding FIs Issued: the report the data names is a definition in Reports/.</summary>
    <Fact>
    Public Sub TheObligationValueReportNamedByItsDataIsShipped()
        Dim data As New WIC.Reporting.ReportData()
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(ServiceInstance.FinancialServices().GetObligationValueForOutstandingFIsIssued(WIC.Common.InvokedFromTypeEnum.UserInterface, "2027", WIC.Common.StateOfficeReportEnum.State, "", "", "State WIC Office"), CType(data, Object))
        Dim definition As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", data.ReportName)

        Assert.Contains("<Table Name=""OblValueOutstanding_ttx"" />", IO.File.ReadAllText(definition))
    End Sub

    ''' <summary>
    ''' Rebate agreement's Select Products (038 frmSelectRebateProducts): Deselect on a product not selected (no saved
    ''' prescription) leaves the agreement as it is, with no error, while another product is selected.
    ''' </summary>
    <Fact>
    Public Sub DeselectOnAProductNotSelectedLeavesTheAgreement()
        Dim central = mServices.NewCentralHelper()
        For Each sql As String In {
            "INSERT INTO REBATEMFCTRPRODUCT (SUPPLIERID, PRODUCTID, BASEFOODCATEGORYID, UOMCD, PRODUCTDESC) VALUES (9, 91, 'A', 'CAN', 'Soy formula')",
            "INSERT INTO REBATEMFCTRPRODUCT (SUPPLIERID, PRODUCTID, BASEFOODCATEGORYID, UOMCD, PRODUCTDESC) VALUES (9, 92, 'A', 'CAN', 'Rice formula')",
            "INSERT INTO REBATEAGREEMENTITEM (SUPPLIERID, AGREEMENTID, SCHEDULEID, PRODUCTID, REBATEPERUNIT) VALUES (9, 9, 9, 91, 2)",
            "INSERT INTO REBATEAGREEMENTITEMRX (SUPPLIERID, AGREEMENTID, SCHEDULEID, PRODUCTID, DISTRIBUTIONITEMID) VALUES (9, 9, 9, 91, 203)"}
            central.ExecuteNonQuery(sql)
        Next
        Dim boxes As Integer = 0
        Using dialog As New frmSelectRebateProducts() With {.SelectedAgreement = New WIC.FinancialManagement.RebateAgreement With {.SupplierId = 9, .AgreementId = 9, .BaseFoodCategoryId = "A"}, .ScheduleId = 9},
              user As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler user.Tick, Sub()
                                      For Each box In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToArray()
                                          boxes += 1
                                          box.Close()
                                      Next
                                  End Sub
            user.Start()
            dialog.Show()
            Dim grid = CType(dialog.Controls.Find("dgSelectRebateProducts", True).Single(), WIC.Windows.Common.DataGrid)
            grid.SelectRow(Enumerable.Range(0, 2).Single(Function(r) CStr(grid(r, 3)) = "92"))
            CType(dialog.Controls.Find("btnDeselect", True).Single(), Windows.Forms.Button).PerformClick()
        End Using

        Assert.Equal(0, boxes)
        Assert.Equal(2L, CLng(central.ExecuteScalar("SELECT (SELECT COUNT(*) FROM REBATEAGREEMENTITEM WHERE SUPPLIERID = 9) + (SELECT COUNT(*) FROM REBATEAGREEMENTITEMRX WHERE SUPPLIERID = 9)")))
    End Sub

    ''' <summary>
    ''' Runs a workbook writer and reads the workbook it leaves in Output/FinancialStatements. The writers build their
    ''' template and output folders on the domain's base folder, which in the program ends with a separator; the test host's
    ''' domain has none under Mono, so it is given the base folder the program has while the writer runs.
    ''' </summary>
    Private Shared Function WriteWorkbook(ByVal writer As Action) As String
        Dim folder As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Output", "FinancialStatements")
        Dim before As String() = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder), New String() {})
        Dim setup As AppDomainSetup = If(Type.GetType("Mono.Runtime") Is Nothing, Nothing, CType(GetType(AppDomain).GetProperty("SetupInformationNoCopy", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(AppDomain.CurrentDomain), AppDomainSetup))
        Dim hostBase As String = AppDomain.CurrentDomain.BaseDirectory
        Try
            If setup IsNot Nothing Then setup.ApplicationBase = hostBase.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
            writer()
        Finally
            If setup IsNot Nothing Then setup.ApplicationBase = hostBase
        End Try
        Return IO.File.ReadAllText(IO.Directory.GetFiles(folder).Except(before).Single())
    End Function

End Class
