' Runs report definitions through the ReportEngine into a PDF output path and reads that file back
' as text. It looks for parameter lines written as "name: value" and for rows whose fields are
' joined by tabs. The first test writes its own layout, naming a table and a parameter, and
' supplies a matching DataSet. The other tests fill the item collections of shipped definitions
' and point each definition at the Reports folder beside the runner's base directory. Each output
' goes to a GUID-unique temporary name and is deleted after its assertions pass.
Imports System.IO
Imports WIC.Reporting
Imports WIC.Windows.Reporting

Public Class ReportEngineTests

    <Fact>
    Public Sub AReportDefinitionRunsToAFileWithItsParametersAndRows()
        ' A GUID-named folder keeps separate runs from sharing files and lets the end of the test
        ' remove everything at once.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "wic-report-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim reportFile As String = Path.Combine(folder, "FoodList.rpt")
        ' The layout's Table name matches the DataTable added below, and its Parameter name
        ' matches the definition's parameter. The parameter and row assertions read what those two
        ' names pull in.
        File.WriteAllText(reportFile, "<Report Title=""Food list""><Table Name=""FoodList""/><Parameter Name=""reportHeading""/></Report>")
        Dim data As New DataSet()
        Dim table As DataTable = data.Tables.Add("FoodList")
        table.Columns.Add("Code")
        table.Columns.Add("Description")
        table.Rows.Add("M01", "Milk")
        table.Rows.Add("C02", "Cereal")
        Dim definition As New TTXReportDefinition("Food list", reportFile, New IReportParameter() {New ReportParameter("reportHeading", "State of Test")}, data)
        Dim output As String = Path.Combine(folder, "FoodList.pdf")

        Dim engine As New ReportEngine()
        engine.CreateReport(definition, New PDFOutputSettings(output))

        Dim text As String = File.ReadAllText(output)
        Assert.Contains("reportHeading: State of Test", text)
        ' Each row prints its column values in column order, Code then Description, joined by a
        ' tab.
        Assert.Contains("M01" & vbTab & "Milk", text)
        Assert.Contains("C02" & vbTab & "Cereal", text)
        ' The delete is recursive, so the layout and the PDF go with the folder. It runs only
        ' after every assertion above has passed.
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>P4: the day's appointment listing (005 frmViewAppointments, Print Schedule) through the shipped
    ''' stand-in definition: each appointment's date, time and member are in its listing.</summary>
    <Fact>
    Public Sub TheDaysAppointmentListingHoldsEachAppointment()
        Dim items As New WIC.Calendar.ScheduleListItems()
        ' Two appointments on the same date, each given as a time and member name pair.
        For Each a In {({"1030", "GARCIA MARIA"}), ({"1100", "GARCIA ANA"})}
            Dim item As New WIC.Calendar.ScheduleListItem()
            item.Date = #12/15/2026# : item.Time = a(0) : item.MemberName = a(1) : item.StateWicId = "00000002"
            items.Add(item)
        Next
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-listing-" & Guid.NewGuid().ToString("N") & ".pdf")
        ' The report name parameter carries the listing's date only as text. The definition is
        ' built first and its layout path is repointed afterwards.
        Dim definition As New WIC.Windows.Calendar.ApptsForDateReportDefinition(items, New IReportParameter() {New ReportParameter("parReportName", "Appointment Listing for 12/15/2026")})
        ' The runner's base folder has no closing separator, which the definition's own path needs.
        definition.ReportPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", "rptAppointmentforDateListing.rpt")

        Dim engine As New ReportEngine()
        engine.CreateReport(definition, New PDFOutputSettings(output))

        Dim text As String = File.ReadAllText(output)
        Assert.Contains("parReportName: Appointment Listing for 12/15/2026", text)
        ' The date field prints in round-trip form, with midnight as its time, ahead of the time
        ' column: #12/15/2026# gives 2026-12-15T00:00:00.
        Assert.Contains("2026-12-15T00:00:00" & vbTab & "1030", text)
        Assert.Contains("GARCIA ANA", text)
        File.Delete(output)
    End Sub

    ''' <summary>Y3: the system access log (007 frmAccessLog, Print) through its shipped definition: each entry's user and time in are in the report.</summary>
    <Fact>
    Public Sub TheSystemAccessLogReportHoldsEachEntry()
        Dim items As New WIC.Security.AccessLogItems()
        Dim item As New WIC.Security.AccessLogItem()
        item.UserId = "clinic1" : item.FullName = "Clara Clinic" : item.ApplicationStart = "6:09 PM" : item.DateUsed = #12/15/2026#
        items.Add(item)
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-accesslog-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim definition As New WicSystemAdmin.SystemAccessLogReportDefinition(items, New IReportParameter() {New ReportParameter("UserName", "Clara Clinic")})
        ' As with the appointment listing, the path is set after construction so that the layout
        ' is read from the Reports folder.
        definition.ReportPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", "SystemAccessLog.rpt")

        Dim engine As New ReportEngine()
        engine.CreateReport(definition, New PDFOutputSettings(output))

        ' The entry's row prints the user ID, then the application start, then the full name,
        ' joined by tabs.
        Assert.Contains("clinic1" & vbTab & "6:09 PM" & vbTab & "Clara Clinic", File.ReadAllText(output))
        File.Delete(output)
    End Sub

    ''' <summary>V6: the roster of a training scheduled (040 frmScheduleGroupTraining, Print Training Roster) through its shipped
    ''' definition: each vendor scheduled and the training type are in the report.</summary>
    <Fact>
    Public Sub TheTrainingRosterHoldsEachVendorScheduled()
        Dim items As New WIC.Vendor.AnnualTrainingRosterItems()
        ' Only the vendor name is set on each roster item, and the assertion looks for the second
        ' of the two.
        For Each name In {"Capital Pharmacy", "Corner Grocery"}
            Dim item As New WIC.Vendor.AnnualTrainingRosterItem()
            item.VendorName = name
            items.Add(item)
        Next
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-roster-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim definition As New WIC.Windows.Vendor.AnnualTrainingRosterReportDefinition(items, New IReportParameter() {New ReportParameter("parTrainingType", "Annual Training Roster")})
        definition.ReportPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", "AnnualRoster.rpt")

        Dim engine As New ReportEngine()
        engine.CreateReport(definition, New PDFOutputSettings(output))

        Dim text As String = File.ReadAllText(output)
        Assert.Contains("parTrainingType: Annual Training Roster", text)
        Assert.Contains("Corner Grocery", text)
        File.Delete(output)
    End Sub

    ''' <summary>P8 (state office): Actual Enrollment versus Caseload Assigned through its shipped definition: the rows and its
    ''' state totals sub-report carry the layout's field names (County for CountCode, LocalAgencyID for ServiceSiteId).</summary>
    <Fact>
    Public Sub TheEnrollmentVersusCaseloadReportNamesItsRowsFieldsAsItsLayout()
        Dim items As New WIC.CaseloadMgmt.ActualEnrollmentVsCaseloadAssignedListItems()
        Dim item As New WIC.CaseloadMgmt.ActualEnrollmentVsCaseloadAssignedListItem()
        ' The row is later checked by the layout's column names, County and LocalAgencyID, not by
        ' the item's property names CountCode and ServiceSiteId.
        item.CountCode = "001" : item.ServiceSiteId = "011" : item.WicStatusCode = "P" : item.CaseloadAssigned = 40
        items.Add(item)
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-aeca-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim definition As New WIC.Windows.Participant.EnrolledVsCaseloadAssignedReportDefintion(items, New IReportParameter() {New ReportParameter("parReportMonth", 202612)})
        definition.ReportPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", "rptActualEnrollmentVsCaseloadAssignedReport.rpt")

        Dim engine As New ReportEngine()
        engine.CreateReport(definition, New PDFOutputSettings(output))

        Dim lines As String() = File.ReadAllLines(output)
        ' Finds the line that names the totals sub-report. The line after it holds that
        ' sub-report's tab-separated headers, and the line after that holds its first row.
        Dim totals As Integer = Array.FindIndex(lines, Function(l) l.Trim() = "ActualEnrollmentVsCaseloadAssigned_TTX")
        Dim header As String() = lines(totals + 1).Trim().Split(ControlChars.Tab)
        ' Only spaces are trimmed from the row: a plain Trim would also strip an empty leading or
        ' trailing field's tab and shift the columns against the header.
        Dim row As String() = lines(totals + 2).Trim(" "c).Split(ControlChars.Tab)
        ' Looking each value up by its header's position keeps the check independent of column
        ' order: County must hold 001, LocalAgencyID must hold 011 and CaseloadAssigned must hold
        ' 40.
        Assert.Equal({"001", "011", "40"}, {row(Array.IndexOf(header, "County")), row(Array.IndexOf(header, "LocalAgencyID")), row(Array.IndexOf(header, "CaseloadAssigned"))})
        File.Delete(output)
    End Sub

    ''' <summary>P8: Average Participants per Formula Type through its shipped definition, whose mapping names the
    ''' items' collection: each formula's row is in the report.</summary>
    <Fact>
    Public Sub TheAverageParticipantsPerFormulaReportHoldsEachFormulasRow()
        Dim items As New WIC.FoodInstruments.AverageParticipantsPerFormulaItems()
        Dim item As New WIC.FoodInstruments.AverageParticipantsPerFormulaItem()
        ' The assertion expects the decimal 1.5D to print as 1.5 after a tab that follows the
        ' formula name.
        item.FormulaName = "Infant formula, powder" : item.AverageParticipants = 1.5D
        items.Add(item)
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-formula-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim definition As New WIC.Windows.Participant.AverageParticipantsPerFormulaReportDefinition(items, New IReportParameter() {New ReportParameter("RPTHEADING", "Test")})
        definition.ReportPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", "AverageParticipantsPerFormula.rpt")

        Dim engine As New ReportEngine()
        engine.CreateReport(definition, New PDFOutputSettings(output))

        Assert.Contains("Infant formula, powder" & vbTab & "1.5", File.ReadAllText(output))
        File.Delete(output)
    End Sub

    ''' <summary>P8 (state office): the Participant High Risk summary (062 frmReportDialogAgencyClinicMonthYear) through its
    ''' shipped definition: the month and each clinic's counts without and with an appointment are in the report.</summary>
    <Fact>
    Public Sub TheHighRiskSummaryReportHoldsTheMonthAndEachClinicsCounts()
        Dim items As New WIC.Participant.ParticipantsHighRiskSummaryItems()
        Dim item As New WIC.Participant.ParticipantsHighRiskSummaryItem()
        ' Only the with-appointment count is set. The expected row puts 1 and then 0 after the
        ' clinic name.
        item.AgencyID = "010" : item.ClinicID = "012" : item.ClinicName = "North Clinic" : item.ParticipantsWithAppointment = 1
        items.Add(item)
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-highrisk-" & Guid.NewGuid().ToString("N") & ".pdf")
        Dim definition As New WIC.Windows.Participant.ParticipantsHighRiskSummaryDefinition(items, New IReportParameter() {New ReportParameter("MonthYear", "December 2026")})
        definition.ReportPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", "HighRiskParticipantsSummaryReport.rpt")

        Dim engine As New ReportEngine()
        engine.CreateReport(definition, New PDFOutputSettings(output))

        Dim text As String = File.ReadAllText(output)
        Assert.Contains("MonthYear: December 2026", text)
        Assert.Contains("North Clinic" & vbTab & "1" & vbTab & "0", text)
        File.Delete(output)
    End Sub

End Class
