' Builds the food instrument fiscal redemptions report. The constructor sets the report file, help
' topic and landscape layout, and sets up a date-range dialog that offers a spreadsheet
' destination with screen, printer and PDF output disabled. GetReportData reads the dates and
' destination from the dialog and fetches a DataSet through the food instrument service agent.
' GetReportDefinition then wraps that data in a TTX definition with sixteen field mappings and
' default Crystal parameters. It reads the OutputDestination that GetReportData stored, so the
' data step must run first.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting


Public Class FoodInstrumentFiscalRedemptionsInvoker

      Inherits ReportInvoker

    Public Sub New(ByVal ReportType As CrystalReportTypeEnum, ByVal Icon As System.Drawing.Icon)
    MyBase.New(ReportType, Icon)
    ' The path climbs one level from the base directory, so a base of C:\App\bin\ resolves to
    ' C:\App\Reports\FoodInstrumentFiscalRedemption.rpt.
    ReportPath = (New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\FoodInstrumentFiscalRedemption.rpt")).ToString()
    HelpTopicID = "98300"
    PaperOrientation = PaperOrientation.Landscape
    With InterfaceStyle
        ' Capping the dialog at today keeps the end date out of the future.
        .MaxDate = Date.Today
            .ShowDateRange2 = True
        .ShowReportDestinationWithSpreadSheet = True
            .DisableDisplayOnScreen = True
            .DisableSendToPrinter = True
            .DisableSaveAsPDF = True
            ' This flag is also passed to the service agent call in GetReportData.
            .ShowProgressDialog = True
        End With


End Sub

Protected Overrides Function GetReportData(ByVal ReportDialog As System.Windows.Forms.Form) As DataSet
    ' Any other form type raises NotSupportedException instead of returning empty data.
    If TypeOf ReportDialog Is frmReportDialogBase Then
        Dim CurrentReportDialog As frmReportDialogBase = CType(ReportDialog, frmReportDialogBase)
        ' Kept on the invoker because GetReportDefinition later checks it to decide whether to set
        ' column ordinals.
        OutputDestination = CurrentReportDialog.OutputDestination
        ReportPeriod = CurrentReportDialog.DisplayDateRange
        Return ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodInstrumentFiscalRedemptionsReportData(CurrentReportDialog.ApplicationFromDate, CurrentReportDialog.ApplicationToDate, InterfaceStyle.ShowProgressDialog)
    Else
        Throw New NotSupportedException()
    End If
End Function

Protected Overrides Function GetReportDefinition() As TTXReportDefinition

    Dim ttx As TTXReportDefinition = Nothing

    ' With no data loaded the method returns Nothing and never calls the base definition.
    If ReportData IsNot Nothing Then
        ttx = MyBase.GetReportDefinition()

        Dim FiscalRedemptionsReportMapping As New TTXTableMapping("Checks_TTX", String.Empty)


        Dim fields As New System.Collections.Generic.List(Of TTXFieldMapping)

        ' The format strings follow the spreadsheet style, where "@" is text and "#,##0.00" turns
        ' 1234.5 into 1,234.50. Money and count columns are right-aligned.
        fields.Add(New TTXFieldMapping("FiscalYear", "FiscalYear", "Federal Fiscal Year", "@", ContentAlignment.BottomCenter))
        fields.Add(New TTXFieldMapping("PaidDate", "PaidDate", "Paid Date", "MM\/dd\/yyyy", ContentAlignment.BottomCenter))
        fields.Add(New TTXFieldMapping("SerialNumber", "SerialNumber", "Benefit #", "@", ContentAlignment.BottomCenter))
        fields.Add(New TTXFieldMapping("PaidAmount", "PaidAmount", "Paid Amount", "#,##0.00", ContentAlignment.BottomRight))

        ' These mappings pass no alignment argument, unlike their neighbours.
        fields.Add(New TTXFieldMapping("AgencyId", "AgencyId", "Agency ID", "@"))
        fields.Add(New TTXFieldMapping("ServiceSiteId", "ServiceSiteId", "Clinic ID", "@"))
        fields.Add(New TTXFieldMapping("StateWicId", "StateWicId", "State WIC ID", "@", ContentAlignment.BottomCenter))
        fields.Add(New TTXFieldMapping("WicStatus", "WicStatus", "WIC Category Code", "@", ContentAlignment.BottomCenter))
        fields.Add(New TTXFieldMapping("WicStatusDescription", "WicStatusDescription", "WIC Category", "@"))
        fields.Add(New TTXFieldMapping("Priority", "Priority", "Priority", "@", ContentAlignment.BottomCenter))
        fields.Add(New TTXFieldMapping("ParticipationDate", "ParticipationDate", "Participation Date", "@", ContentAlignment.BottomCenter))


        fields.Add(New TTXFieldMapping("FirstDateToUse", "FirstDateToUse", "First Date to Use", "MM/dd/yyyy", ContentAlignment.BottomCenter))
        fields.Add(New TTXFieldMapping("LastDateToUse", "LastDateToUse", "Last Date to Use", "MM/dd/yyyy", ContentAlignment.BottomCenter))

        fields.Add(New TTXFieldMapping("Grouping", "Grouping", "Total Group", "@"))
        fields.Add(New TTXFieldMapping("GroupingCount", "GroupingCount", "Total Count", "#,##0", ContentAlignment.BottomRight))
        fields.Add(New TTXFieldMapping("GroupingPaidAmount", "GroupingPaidAmount", "Total Paid Amount", "#,##0.00", ContentAlignment.BottomRight))

        FiscalRedemptionsReportMapping.TTXFieldMappings = fields.ToArray()
        ttx.TTXTableMapping = FiscalRedemptionsReportMapping

        ' Only Excel output has its DataSet columns set to the mapping's ordinals. Other
        ' destinations use the columns as the service returned them.
        If OutputDestination = OutputDestination.MicrosoftExcel Then
            DBUtil.SetOrdinals(ReportData, ttx.GetColumnOrdinals())
        End If

        ttx.Data = ReportData

        ttx.Parameters = ttx.GetDefaultCrystalParameters(False).ToArray()
    End If

    Return ttx
End Function
End Class
