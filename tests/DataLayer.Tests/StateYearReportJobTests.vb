Imports WIC.ServiceAgents
Imports WIC.Common

''' <summary>
''' Unduplicated Enrollment-Yearly (State Fiscal Year) from the state office's report list: the state year runs July to
''' June, so this month's enrollments land in this month's column.
''' </summary>
Public Class StateYearReportJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub UnduplicatedEnrollmentOfTheStateYearCountsThisMonthInItsColumn()
        Dim month As New Date(Today.Year, Today.Month, 1)
        For Each id In {"Y0000001", "Y0000002"}
            mServices.NewCentralHelper().ExecuteNonQuery(String.Format("INSERT INTO CaseloadCountUndupState (FiscalYear, StateWICID, EnrollPartCYM, EnrollPartAgencyID, EnrollPartWICStatus, ReportedPartCYM) VALUES ({2}, '{1}', {0:yyyyMM}, '010', 'C', {0:yyyyMM})", month, id, month.AddMonths(6).Year))
        Next
        Dim data As New WIC.Reporting.ReportData()
        Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(ServiceInstance.CaseLoadServices().GetUnduplicatedEnrollmentYearlyStateReportData(month.ToString("yyyyMM"), InvokedFromTypeEnum.WIC), CType(data, Object))
        Dim row As DataRow = data.GetReportData().Tables(0).Rows(0)
        Assert.Equal(2, CInt(row(MonthName(month.Month, True) & "EnrCnt")))
    End Sub

End Class
