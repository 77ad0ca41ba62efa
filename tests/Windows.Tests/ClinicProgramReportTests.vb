Imports System.IO
Imports WIC.Reporting
Imports WIC.Windows.Reporting

''' <summary>
''' Reports of the clinic and direct distribution programs through their shipped stand-in definitions
''' (Reports/), with the parameters their windows hand them.
''' </summary>
Public Class ClinicProgramReportTests

    Private Shared Function Shipped(name As String) As String
        ' The runner's base folder has no closing separator, which the definitions' own paths need.
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "Reports", name)
    End Function

    ''' <summary>D1 DirectDistribution > a household's redemption > Print Food List (001 frmRedemption): the food list holds each item of the benefit.</summary>
    <Fact>
    Public Sub TheFoodListHoldsEachItemOfTheBenefit()
        Dim data As New DataSet("dsFoodInstrumentBalance")
        Dim items As DataTable = data.Tables.Add("FoodInstrumentItems")
        items.Columns.Add("Description") : items.Columns.Add("AvailableQty") : items.Columns.Add("SerialNo")
        items.Rows.Add("Milk, 1 gallon", "4", "50000001")
        items.Rows.Add("Cereal, 12 oz box", "2", "50000001")
        Dim parameters() As ReportParameter = {New ReportParameter("memberName", "Rivera, Ana M."), New ReportParameter("printDate", "12/16/2026"),
                                               New ReportParameter("stateWicId", "00000101"), New ReportParameter("reportHeading", "Test State WIC Program")}
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-foodlist-" & Guid.NewGuid().ToString("N") & ".pdf")

        Call New ReportEngine().CreateReport(parameters, Shipped("rptFoodList.rpt"), data, New PDFOutputSettings(output))

        Dim text As String = File.ReadAllText(output)
        Assert.Contains("memberName: Rivera, Ana M.", text)
        Assert.Contains("Milk, 1 gallon" & vbTab & "4", text)
        Assert.Contains("Cereal, 12 oz box" & vbTab & "2", text)
        File.Delete(output)
    End Sub

    ''' <summary>P4 clinic report list > Upcoming High Risk Appointments (005 frmReportDialog): each high-risk member's appointment is listed.</summary>
    <Fact>
    Public Sub TheUpcomingHighRiskAppointmentsListEachAppointment()
        Dim appointments As New WIC.Calendar.AppointmentListItems()
        For Each name In {"HALE JUNE", "RIVERA ANA"}
            Dim item As New WIC.Calendar.AppointmentListItem()
            item.MemberName = name : item.ClinicName = "North Clinic"
            appointments.Add(item)
        Next
        Dim parameters() As IReportParameter = {New ReportParameter("RptName", "Upcoming High Risk Appointments"), New ReportParameter("parStaffMember", "Clara Clinic"),
                                                New ReportParameter("RPTHEADING", "Test State WIC Program"), New ReportParameter("RPTSUBHEADING", "12/16/2026 - 12/31/2026"),
                                                New ReportParameter("parSystemName", "WIC")}
        Dim definition As New WIC.Windows.Calendar.UpcomingHighRiskApptsReportDefinition(appointments, parameters)
        definition.ReportPath = Shipped("rptUpcomingHighRiskAppointments.rpt")
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-highrisk-" & Guid.NewGuid().ToString("N") & ".pdf")

        Call New ReportEngine().CreateReport(definition, New PDFOutputSettings(output))

        Dim text As String = File.ReadAllText(output)
        Assert.Contains("RPTSUBHEADING: 12/16/2026 - 12/31/2026", text)
        Assert.Contains("HALE JUNE", text)
        Assert.Contains("RIVERA ANA", text)
        File.Delete(output)
    End Sub

    ''' <summary>The waiting list activation list (062 WaitingListActivationNoticeReportDefinition) through the layout its definition
    ''' names: each applicant's WIC id is in the report.</summary>
    <Fact>
    Public Sub TheWaitingListActivationListHoldsEachApplicant()
        Dim items As New WIC.Participant.WaitingListActivationListItems()
        items.Add(New WIC.Participant.WaitingListActivationListItem() With {.StateWicId = "20000091"})
        Dim definition As New WIC.Windows.Participant.WaitingListActivationNoticeReportDefinition(items, New IReportParameter() {}, False)
        definition.ReportPath = Shipped(definition.ReportPath.Substring(definition.ReportPath.LastIndexOf("\"c) + 1))
        Dim output As String = Path.Combine(Path.GetTempPath(), "wic-waitinglist-" & Guid.NewGuid().ToString("N") & ".pdf")

        Call New ReportEngine().CreateReport(definition, New PDFOutputSettings(output))

        Assert.Contains("20000091", File.ReadAllText(output))
        File.Delete(output)
    End Sub

    ''' <summary>The clinic report dialog (062 frmClinicReportDialog) for Referrals from WIC to Outside Agencies, a report it builds
    ''' nothing for: OK does not close it as if the report were made.</summary>
    <Fact>
    Public Sub TheClinicReportDialogDoesNotCloseAsDoneForAReportItBuildsNothingFor()
        Using dialog As New WIC.Windows.Participant.frmClinicReportDialog() With {.ReportType = WIC.Participant.CentralAdminReportTypeEnum.ReferralByOutsideAgencyReport}
            GetType(WIC.Windows.Participant.frmClinicReportDialog).GetMethod("btnOK_Click", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).Invoke(dialog, {dialog, EventArgs.Empty})

            Assert.NotEqual(System.Windows.Forms.DialogResult.OK, dialog.DialogResult)
        End Using
    End Sub

End Class
