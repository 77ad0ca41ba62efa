' Renders each vendor report definition to a temporary PDF through ReportEngine, then searches the
' file's text for parameter values and data rows. Run points a definition at its .rpt file in the
' Reports folder one level above the test binaries, writes the output, reads it back and deletes
' it. The single test builds the inputs each window hands over: letter items for three label
' layouts, a billing statement list with its heading parameters, and a peer group price table
' passed straight to a generic definition.
Imports System.IO
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Windows.Reporting

''' <summary>
''' The vendor report definitions the 040/064 windows reach, each through its report class (or, for 040's peer group
''' prices, its table and parameters) with the parameters its invoker hands: the mailing labels of Send Letters in each
''' label type, the batch details' billing statement and Peer Group Average's price listing.
''' </summary>
Public Class VendorReportDefinitionTests

    Private Shared Function Run(ByVal definition As TTXReportDefinition, ByVal reportFile As String) As String
        definition.ReportPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", reportFile)
        ' A fresh GUID in N format (32 hex digits, no hyphens) gives each call its own output
        ' file, so the label runs and later reports never overwrite one another.
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-vendor-" & Guid.NewGuid().ToString("N") & ".pdf")
        Call New ReportEngine().CreateReport(definition, New PDFOutputSettings(output))
        ' The PDF is read as plain text because the assertions below expect parameters to appear
        ' as "name: value" and row values to appear verbatim.
        Dim text As String = File.ReadAllText(output)
        File.Delete(output)
        Return text
    End Function

    <Fact>
    Public Sub TheVendorWindowsReportsRenderWithTheirInvokersParameters()
        Dim letters As New WIC.Vendor.VendorLetterItems()
        For Each name In {"Capital Pharmacy", "Corner Grocery"}
            Dim letter As New WIC.Vendor.VendorLetterItem()
            letter.Vendor = name : letter.AddressLine1 = "1 Main St" : letter.City = "Springfield"
            letters.Add(letter)
        Next
        ' Each entry pairs a report file with its label type in an Object array, which the call
        ' below unpacks with CStr and CType.
        For Each label In {({"VendorAddressLabels.rpt", AddressLabelSettings.lteLabelTypeEnumType.Avery4013}),
                           ({"VendorAddressLabels_5160.rpt", AddressLabelSettings.lteLabelTypeEnumType.Avery5160}),
                           ({"VendorAddressLabels_5163.rpt", AddressLabelSettings.lteLabelTypeEnumType.Avery5163})}
            Dim text As String = Run(New WIC.Windows.Vendor.VendorMailingLabelsReportDefinitions(letters, CType(label(1), AddressLabelSettings.lteLabelTypeEnumType)), CStr(label(0)))
            ' The test passes no report-name parameter, so this heading must come from the mailing
            ' labels definition itself.
            Assert.Contains("parReportName: Address Labels for Vendors", text)
            ' Checking the second vendor shows that more than the first letter is printed.
            Assert.Contains("Corner Grocery", text)
        Next

        Dim statement As New WIC.Vendor.VendorBillingStmtListItems()
        Dim item As New WIC.Vendor.VendorBillingStmtListItem()
        item.VendorId = "1001" : item.TradeName = "Capital Pharmacy"
        statement.Add(item)
        Dim billing As String = Run(New WIC.Windows.Vendor.VendorBillingStatementDefinition(statement, New IReportParameter() {
            New ReportParameter("RPTHEADING", "State of Test"), New ReportParameter("RptName", "Vendor Billing Statement"),
            New ReportParameter("RPTSUBHEADING", ""), New ReportParameter("UserName", "clinic1")}), "VendorBillingStatement.rpt")
        Assert.Contains("RptName: Vendor Billing Statement", billing)
        Assert.Contains("Capital Pharmacy", billing)

        Dim prices As New DataSet()
        ' The table is named PeerGroupPrices_ttx and has a single DESCRIPTION column; its one row
        ' holds the value that the final assertion looks for.
        prices.Tables.Add("PeerGroupPrices_ttx").Columns.Add("DESCRIPTION")
        prices.Tables(0).Rows.Add("Milk, 1 gal")
        Dim peerGroup As String = Run(New TTXReportDefinition("Peer Group Prices", "", New IReportParameter() {
            New ReportParameter("parRptHeading", "State of Test"), New ReportParameter("parUserName", "Clara Clinic"),
            New ReportParameter("parPeerGroup", "Large Stores")}, prices), "rptPeerGroupPrices.rpt")
        Assert.Contains("parPeerGroup: Large Stores", peerGroup)
        Assert.Contains("Milk, 1 gal", peerGroup)
    End Sub

End Class
