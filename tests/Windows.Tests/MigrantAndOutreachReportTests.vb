''' <summary>
''' P8 the state office report list: Migrant Enrollment / Participation, Newly Enrolled Pregnant Women by
''' Trimester, Non-participation Reason by Category and Outreach Listing through their definitions (062
''' MigrantReportDefinition and the others) with the parameters the report list (062 frmStateOfficeReportList) hands them.
''' </summary>
Public Class MigrantAndOutreachReportTests

    ''' <summary>
    ''' Runs a definition through the report engine into a temporary PDF and returns that file's
    ''' text, deleting the file once it has been read.
    ''' </summary>
    Private Shared Function Print(ByVal definition As WIC.Reporting.TTXReportDefinition) As String
        ' Keeps only the file name after the last backslash of the definition's path and looks for
        ' it in the Reports folder beside the runner's base directory: a path ending in \X.rpt
        ' becomes base\..\Reports\X.rpt.
        definition.ReportPath = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", definition.ReportPath.Substring(definition.ReportPath.LastIndexOf("\"c) + 1))
        ' A new GUID on each call keeps apart the outputs of the five reports printed in one test.
        Dim output As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "wic-state-reports-" & Guid.NewGuid().ToString("N") & ".pdf")
        Call New WIC.Windows.Reporting.ReportEngine().CreateReport(definition, New WIC.Windows.Reporting.PDFOutputSettings(output))
        Dim text As String = System.IO.File.ReadAllText(output)
        System.IO.File.Delete(output)
        Return text
    End Function

    ''' <summary>
    ''' Pairs the strings as name, value, name, value. For six strings, Range(0, 3) yields i = 0, 1,
    ''' 2 and takes indexes 0/1, 2/3 and 4/5. A trailing name with no value is dropped by the
    ''' integer division.
    ''' </summary>
    Private Shared Function Parameters(ParamArray nameValues As String()) As WIC.Reporting.IReportParameter()
        Return Enumerable.Range(0, nameValues.Length \ 2).Select(Function(i) CType(New WIC.Reporting.ReportParameter(nameValues(2 * i), nameValues(2 * i + 1)), WIC.Reporting.IReportParameter)).ToArray()
    End Function

    <Fact>
    Public Sub TheStateListsMigrantNewlyEnrolledNonParticipationAndOutreachReportsPrintTheirRows()
        Dim migrants As New WIC.CaseloadMgmt.MigrantReportListItems()
        migrants.Add(New WIC.CaseloadMgmt.MigrantReportListItem() With {.AgencyId = "010", .AgencyName = "AGENCY: 010 - Central Agency", .CountPregnant = 2})
        ' The engine's text prints each parameter as "name: value", which is what the first
        ' assertion looks for.
        Dim migrant As String = Print(New WIC.Windows.Participant.MigrantReportDefinition(migrants, Parameters("RPTHEADING", "Test State", "REPORTPERIOD", "December 2026", "REPORTBY", "ST", "parReportName", "Migrant Enrollment", "USERNAME", "clinic1", "ISENROLLMENT", "True")))
        Assert.Contains("ISENROLLMENT: True", migrant)
        Assert.Contains("AGENCY: 010 - Central Agency", migrant)

        ' One parameter set is shared by the detail, summary and non-participation definitions.
        Dim common As WIC.Reporting.IReportParameter() = Parameters("RPTHEADING", "Test State", "REPORTPERIOD", "December 2026", "REPORTBY", "ST", "USERNAME", "clinic1", "ENDOFLISTING", "End Of Listing")
        Dim pregnant As New WIC.CaseloadMgmt.NewlyEnrolledPregnancyTrimesterDetailListItems()
        pregnant.Add(New WIC.CaseloadMgmt.NewlyEnrolledPregnancyTrimesterDetailListItem() With {.AgencyId = "010", .RaceName = "White"})
        ' The same items feed both the detail and the summary definitions.
        Assert.Contains("White", Print(New WIC.Windows.Participant.NewlyEnrolledPregnancyTrimesterDetailReportDefinition(pregnant, common)))
        Assert.Contains("White", Print(New WIC.Windows.Participant.NewlyEnrolledPregnancyTrimesterSummaryReportDefinition(pregnant, common)))

        Dim reasons As New WIC.CaseloadMgmt.NonParticipationReasonListItems()
        reasons.Add(New WIC.CaseloadMgmt.NonParticipationReasonListItem() With {.AgencyId = "ZZZ"})
        Assert.Contains("ZZZ", Print(New WIC.Windows.Participant.NonParticipationReasonReportDefinition(reasons, common)))

        Dim outreach As New WIC.Utilities.OutreachAgencyListItems()
        outreach.Add(New WIC.Utilities.OutreachAgencyListItem() With {.AgencyId = "010", .OrganizationName = "Food Bank North"})
        ' The outreach listing takes its own parameter names instead of the common set.
        Dim listing As String = Print(New WIC.Windows.Participant.OutreachListingReportDefinition(outreach, Parameters("parStaffMember", "clinic1", "parReportHeading", "Test State")))
        Assert.Contains("Food Bank North", listing)
    End Sub

End Class
