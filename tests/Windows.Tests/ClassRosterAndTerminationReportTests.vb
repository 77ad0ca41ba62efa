' Fills the list items and report parameters each window would pass, wraps them in that report's
' definition class, and points it at the layout in the Reports folder above the test output. The
' definition is then rendered to a uniquely named PDF in the temp folder. Each test reads the file
' as text and looks for parameter values and data rows. The file is deleted only when every
' assertion before the delete passes.
Imports System.IO
Imports WIC.Reporting
Imports WIC.Windows.Reporting

''' <summary>
''' The Group Class Roster (005 frmGenerateClassRoster) and the Monthly Termination Summary (062
''' frmStateOfficeReportList) through their shipped stand-in definitions, with the data and parameters the windows hand them.
''' </summary>
Public Class ClassRosterAndTerminationReportTests

    ''' <summary>P8 clinic report list > Group Class Roster > a day's class > OK: the roster lists each enrolled participant.</summary>
    <Fact>
    Public Sub TheGroupClassRosterListsEachEnrolledParticipant()
        Dim enrolled As New WIC.Calendar.ClassEnrollmentReportListItems()
        ' Each entry is the last name and first name joined by a colon and split back apart; the
        ' roster is expected to print the first name first.
        For Each name In {"Rivera:Ana", "Moss:Lee"}
            Dim item As New WIC.Calendar.ClassEnrollmentReportListItem()
            item.LastName = name.Split(":"c)(0) : item.FirstName = name.Split(":"c)(1)
            item.ClassScheduleId = 5102 : item.ClassTopic = "Healthy eating" : item.ClassDate = #12/18/2026#
            enrolled.Add(item)
        Next
        ' The output is expected to show a parameter as its name, a colon and its value, which is
        ' how the RPTPERIOD check reads it.
        Dim parameters() As IReportParameter = {New ReportParameter("RPTHEADING", "Test State WIC Program"), New ReportParameter("RPTSUBNAME", "Group Class Roster Report"),
                                                New ReportParameter("RPTPERIOD", "12/18/2026"), New ReportParameter("USERNAME", "Clara Clinic"),
                                                New ReportParameter("RPTID", "Clinic_GroupClassRoster"), New ReportParameter("INCLUDEGRANTEES", "0")}
        Dim definition As New WIC.Windows.Calendar.GroupClassRosterReportDefinition(enrolled, parameters)
        definition.ReportPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", "GroupClassRoster.rpt")
        ' A new GUID in the file name keeps runs from overwriting each other's PDFs in the shared
        ' temp folder.
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-roster-" & Guid.NewGuid().ToString("N") & ".pdf")

        Call New ReportEngine().CreateReport(definition, New PDFOutputSettings(output))

        Dim text As String = File.ReadAllText(output)
        Assert.Contains("RPTPERIOD: 12/18/2026", text)
        Assert.Contains("Ana Rivera", text)
        Assert.Contains("Lee Moss", text)
        File.Delete(output)
    End Sub

    ''' <summary>State office report list > Monthly Termination Summary > Summary: each termination reason's counts by WIC status.</summary>
    <Fact>
    Public Sub TheMonthlyTerminationSummaryCountsEachReason()
        Dim summary As New WIC.CaseloadMgmt.MonthlyTerminationSummaryListItems()
        For Each reason In {"Moved", "Requested"}
            Dim item As New WIC.CaseloadMgmt.MonthlyTerminationSummaryListItem()
            ' Both items share an agency, a site and a pregnant count of one, so only the
            ' termination reason tells them apart in the output.
            item.AgencyId = "010" : item.ServiceSiteId = "011" : item.TermReasonDesc = reason : item.PregnantCnt = 1
            summary.Add(item)
        Next
        Dim parameters() As IReportParameter = {New ReportParameter("parReportHeading", "Test State WIC Program"), New ReportParameter("parAgencyName", "Central Agency"),
                                                New ReportParameter("parReportType", "rtSummary"), New ReportParameter("USERNAME", "Clara C Clinic"),
                                                New ReportParameter("parDateRange", "December 2026")}
        Dim definition As New WIC.Windows.Participant.MonthlyTerminationSummaryReportDefinition(summary, parameters, False, Nothing)
        definition.ReportPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", "rptMonthlyTerminationSummaryReport.rpt")
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-termination-" & Guid.NewGuid().ToString("N") & ".pdf")

        Call New ReportEngine().CreateReport(definition, New PDFOutputSettings(output))

        Dim text As String = File.ReadAllText(output)
        Assert.Contains("parDateRange: December 2026", text)
        Assert.Contains("Moved", text)
        Assert.Contains("Requested", text)
        File.Delete(output)
    End Sub

End Class
