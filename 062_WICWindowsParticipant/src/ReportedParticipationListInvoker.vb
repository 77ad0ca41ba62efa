' Configures and runs the reported participation list report. It is a landscape report whose
' dialog offers month/year, report-by, grantee, agency and clinic choices plus a raw-data
' destination, while screen, printer and PDF output are disabled. GetReportData copies the
' dialog's selections into the inherited OutputDestination and ReportPeriod, then fetches the data
' set from the participant services agent. GetReportDefinition builds a TTX table mapping that
' describes the output columns and attaches the fetched ReportData and the default parameters to
' the base definition.
Imports WIC.Common
Imports WIC.Reporting
Imports System.Text
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports System.Windows.Forms

Public Class ReportedParticipationListInvoker
  Inherits WIC.Windows.Reporting.ReportInvoker

  Public Sub New(ByVal ReportType As CrystalReportTypeEnum, ByVal Icon As System.Drawing.Icon)
    MyBase.New(ReportType, Icon)
    ' The report file is resolved relative to the application base directory, in a Reports folder
    ' one level up.
    ReportPath = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\ReportedParticipationList.rpt").ToString()
    HelpTopicID = "200600"
    PaperOrientation = PaperOrientation.Landscape
    With InterfaceStyle
      .ShowMonthYear = True
      .ShowReportBy = True
      .ShowReportByState = True
      .ShowGranteeDropDown = True
      .ShowAgencyDropDown = True
      .ShowClinicListBox = True
      .ShowReportDestinationWithRawData = True
      .DisableDisplayOnScreen = True
      .DisableSendToPrinter = True
      .DisableSaveAsPDF = True
      .ShowProgressDialog = True
    End With
  End Sub

  ''' <summary>
  ''' Only the shared report dialog type is accepted, and any other form raises
  ''' NotSupportedException. The destination and period are stored on the invoker before the fetch,
  ''' because GetReportDefinition later checks OutputDestination.
  ''' </summary>
  Protected Overrides Function GetReportData(ByVal ReportDialog As System.Windows.Forms.Form) As System.Data.DataSet
    If TypeOf ReportDialog Is frmReportDialogBase Then

      Dim rpt As frmReportDialogBase = DirectCast(ReportDialog, frmReportDialogBase)
      Me.OutputDestination = rpt.OutputDestination
      Me.ReportPeriod = rpt.DisplayMonthYear

      ' ReportBy is sent to the service as the enum member's name, such as AC or ST. The final
      ' flag is True only when the App raw-data destination is chosen.
      Return ServiceAgents.Instance.ParticipantServicesAgent().GetReportParticipationListData(rpt.YearMonth, _
                rpt.GranteeIDs, _
                rpt.AgencyIDs, _
                rpt.ServiceSiteIDs, _
                [Enum].GetName(GetType(StateOfficeReportEnum), rpt.ReportBy), _
                rpt.OutputDestination = WIC.Reporting.OutputDestination.App)

    Else
      Throw New NotSupportedException()
    End If
  End Function
  'Override the GetReportDefinition so we can return a TTX report definition for the target fields
  Protected Overrides Function GetReportDefinition() As TTXReportDefinition
    ' Starts from the base definition and its default Crystal parameters, then supplies this
    ' report's own column list as the table mapping.
    Dim retVal As TTXReportDefinition = MyBase.GetReportDefinition
    Dim ttxFieldMappings As List(Of TTXFieldMapping)
    Dim params As List(Of ReportParameter) = retVal.GetDefaultCrystalParameters(False)

    Dim ttxTableMapping As New TTXTableMapping("ParticipationList_TTX", String.Empty)

    ttxFieldMappings = New List(Of TTXFieldMapping)

    ' Grantee columns are added only when IncludeGrantees returns True, and in that case they come
    ' first, ahead of the agency columns.
    If IncludeGrantees() Then

      ttxFieldMappings.Add(New TTXFieldMapping("GranteeId", "GranteeId", "Grantee ID", "@"))
      ttxFieldMappings.Add(New TTXFieldMapping("GranteeName", "GranteeName", "Grantee Name", "@"))

    End If

    ttxFieldMappings.Add(New TTXFieldMapping("AgencyId", "AgencyId", "Agency ID", "@"))
    ttxFieldMappings.Add(New TTXFieldMapping("AgencyName", "AgencyName", "Agency Name", "@"))
    ttxFieldMappings.Add(New TTXFieldMapping("ServiceSiteId", "ServiceSiteId", "Clinic ID", "@"))
    ttxFieldMappings.Add(New TTXFieldMapping("ServiceSiteName", "ServiceSiteName", "Clinic Name", "@"))
    ' Code and ID columns pass BottomCenter alignment, while the name and description columns use
    ' the overload without it.
    ttxFieldMappings.Add(New TTXFieldMapping("WicStatus", "WicStatus", "WIC Category Code", "@", System.Drawing.ContentAlignment.BottomCenter))
    ttxFieldMappings.Add(New TTXFieldMapping("WicStatusDescription", "WicStatusDescription", "WIC Category Description", "@"))
    ttxFieldMappings.Add(New TTXFieldMapping("AmountBreastfed", "AmountBreastfed", "Breastfeeding Amount Code", "@", System.Drawing.ContentAlignment.BottomCenter))
    ttxFieldMappings.Add(New TTXFieldMapping("AmountBreastfedDescription", "AmountBreastfedDescription", "Breastfeeding Amount Description", "@"))
    ttxFieldMappings.Add(New TTXFieldMapping("HouseholdId", "HouseholdId", "Household ID", "@", System.Drawing.ContentAlignment.BottomCenter))
    ttxFieldMappings.Add(New TTXFieldMapping("StateWicId", "StateWicId", "State WIC ID", "@", System.Drawing.ContentAlignment.BottomCenter))
    ttxFieldMappings.Add(New TTXFieldMapping("Priority", "Priority", "Priority", "@", System.Drawing.ContentAlignment.BottomCenter))

    ttxTableMapping.TTXFieldMappings = ttxFieldMappings.ToArray

    retVal.TTXTableMapping = ttxTableMapping

    ' Column ordinals are applied to the fetched data only for the App destination, and only after
    ' the table mapping has been attached to the definition.
    If MyBase.OutputDestination = WIC.Reporting.OutputDestination.App Then DBUtil.SetOrdinals(MyBase.ReportData, retVal.GetColumnOrdinals)

    retVal.Data = MyBase.ReportData
    retVal.Parameters = params.ToArray

    Return retVal
  End Function


End Class
