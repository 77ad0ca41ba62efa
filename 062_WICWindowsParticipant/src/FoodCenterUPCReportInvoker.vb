' Produces the direct distribution food center distribution report. GetReportData reads the dialog
' and chooses the detail or summary report file and the clinic filter, then fetches XML from the
' direct distribution service and turns it into a DataSet. It stores the detail or summary text
' and the report-by level in fields. GetReportDefinition later reads those fields, together with
' the report type, to pick the mapping variant, so it depends on GetReportData having run first.
Imports System.Text
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.DirectDistribution
Imports WIC.Reporting
Imports WIC.Windows.Reporting


Public Class FoodCenterUPCReportInvoker
    Inherits ReportInvoker

    Private mUseDetail As Boolean
    Private mUseSummary As Boolean
    Private mReportByDetailOrSummary As String
    Private mStateReportEnum As WIC.Common.StateOfficeReportEnum


    Public Sub New(ByVal ReportType As CrystalReportTypeEnum, ByVal Icon As Icon)

        MyBase.new(ReportType, Icon)

        Me.PaperOrientation = PaperOrientation.Landscape


    End Sub
    ''' <summary>
    ''' Always uses the generic base report dialog with this invoker's icon and report type.
    ''' </summary>
    Protected Overrides Function CreateDialog() As System.Windows.Forms.Form
        Dim rptDialog As frmReportDialogBase = Nothing

        rptDialog = New frmReportDialogBase(Me.ReportIcon, Me.ReportType)

        Return rptDialog
    End Function

    Protected Overrides Function GetReportData(ByVal ReportDialog As System.Windows.Forms.Form) As System.Data.DataSet

        If TypeOf ReportDialog Is frmReportDialogBase Then
            Dim baseRptDialog As frmReportDialogBase = CType(ReportDialog, frmReportDialogBase)

            Me.OutputDestination = baseRptDialog.OutputDestination
            Me.ReportPeriod = baseRptDialog.DisplayDateRange

            mReportByDetailOrSummary = baseRptDialog.ReportTypeDetailOrSummary
            ' The comparison ignores case. When the text is neither Detail nor Summary, both flags
            ' are false and ReportPath is left unchanged.
            mUseDetail = (baseRptDialog.ReportTypeDetailOrSummary.ToUpper = "DETAIL")
            mUseSummary = (baseRptDialog.ReportTypeDetailOrSummary.ToUpper = "SUMMARY")

            mStateReportEnum = baseRptDialog.ReportBy

            If mUseDetail Then
                ReportPath = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\rptDIRFoodDistributionDetail.rpt").ToString

            ElseIf mUseSummary Then
                ReportPath = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\rptDIRFoodDistributionSummary.rpt").ToString

            End If

            Dim AgencyId As String = baseRptDialog.AgencyIDs
            Dim ClinicId As String = baseRptDialog.ServiceSiteIDs

            ' For the monthly distribution report type, when a staff member with a location is
            ' signed in, the clinic filter is replaced by the staff member's agency ID and clinic
            ' ID joined with a comma. The agency filter still comes from the dialog.
            If (Me.ReportType = WIC.Common.CrystalReportTypeEnum.DirFoodCenterMonthlyFoodDistributionReport) AndAlso WIC.Shared.Security.ApplicationManager.CurrentStaffMember Is Nothing = False AndAlso WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location Is Nothing = False Then
                ClinicId = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId & "," & WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
            End If

            ' Dates are sent as MM/dd/yyyy strings. The detail and summary flags tell the service
            ' which shape of data to return.
            Dim dataXml As String = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.GetDIRFoodDistributed(baseRptDialog.ApplicationFromDate.ToString("MM/dd/yyyy"), baseRptDialog.ApplicationToDate.ToString("MM/dd/yyyy"), AgencyId, ClinicId, Me.mUseDetail, Me.mUseSummary)
            ' The service answers in XML, which is converted into the DataSet that the base class
            ' keeps as ReportData.
            Return CType(ObjectTranslator.fromXML(dataXml, GetType(System.Data.DataSet)), System.Data.DataSet)
        Else
            Throw New NotSupportedException
        End If
    End Function


    ''' <summary>
    ''' Picks the mapping variant. OverallSummary gives the calculated variant, even for the monthly
    ''' report type. Agency, or the monthly report type, gives the monthly variant. Anything else
    ''' gives the cumulative totals variant.
    ''' </summary>
    Protected Overrides Function GetReportDefinition() As WIC.Reporting.TTXReportDefinition
        Dim ReportType As WIC.Common.CrystalReportTypeEnum = Me.ReportType
        If (mStateReportEnum = StateOfficeReportEnum.OverallSummary) Then
            ReportType = CrystalReportTypeEnum.DirFoodCenterMonthlyFoodDistributionReportWithCalculation
        ElseIf (mStateReportEnum = StateOfficeReportEnum.Agency) OrElse (Me.ReportType = WIC.Common.CrystalReportTypeEnum.DirFoodCenterMonthlyFoodDistributionReport) Then
            ReportType = CrystalReportTypeEnum.DirFoodCenterMonthlyFoodDistributionReport
        Else
            ReportType = CrystalReportTypeEnum.DirFoodCenterMonthlyFoodDistributionCumulativeTotalsReport
        End If
        Return New WIC.DirectDistribution.FoodCenterFoodDistributionReportTTXMappings(ReportType, Me.ReportPeriod, Me.OutputDestination, Me.UserName, Me.ReportData, mReportByDetailOrSummary)
    End Function
End Class
