' Builds the breastfeeding initiation report, in an agency-level or a state-level variant. The
' constructor fixes the report file, help topic and landscape layout, and in interactive sessions
' sets which dialog controls appear and the allowed month range. GetReportData copies the dialog's
' choices into invoker state and fetches the data through the participant service agent. When
' there is no dialog but a DBHelper is present, it queries the participant manager directly
' instead. GetReportDefinition then uses the same IsSummary and OutputDestination state to pick
' the columns, so the data call must come first.
Imports System.Text
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

Public Class BFInitiationReportInvoker
    Inherits ReportInvoker

    Public Sub New(ByVal reportType As CrystalReportTypeEnum, ByVal icon As Icon)
        MyBase.New(reportType, icon)
        ' The report file is resolved relative to the application base directory, one folder up in
        ' Reports, so it depends on the deployed folder layout.
        ReportPath = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\BreastfeedingInitiation.rpt").ToString
        Me.HelpTopicID = "97400"
        Me.PaperOrientation = WIC.Reporting.PaperOrientation.Landscape

        ' Dialog styling is skipped for non-interactive runs, where no dialog is shown.
        If MyBase.UserInteractive Then
            Select Case reportType
                ' The agency variant limits the choice to the current agency and offers
                ' report-by-agency. The state variant adds grantee and agency drop-downs and
                ' report-by-state.
                Case CrystalReportTypeEnum.BreastfeedingInitiation
                    With InterfaceStyle
                        .ShowMonthRange = True
                        .ShowSummaryDetail = True
                        .ShowReportBy = True
                        .ShowReportByAgency = True
                        .ShowClinicListBox = True
                        .ShowInfantSelectionCriteria = False
                        .ShowReportDestinationWithRawData = True
                        .UseCurrentAgency = True
                        .ShowProgressDialog = True
                    End With
                Case CrystalReportTypeEnum.StateBreastfeedingInitiation
                    With InterfaceStyle
                        .ShowMonthRange = True
                        .ShowSummaryDetail = True
                        .ShowReportBy = True
                        .ShowReportByState = True
                        .ShowGranteeDropDown = True
                        .ShowAgencyDropDown = True
                        .ShowClinicListBox = True
                        .ShowInfantSelectionCriteria = False
                        .ShowReportDestinationWithRawData = True
                        .ShowProgressDialog = True
                    End With
            End Select

            ' Without a process control there is no current month end, so MinDate and MaxDate keep
            ' whatever defaults InterfaceStyle has.
            If Me.ProcessControl IsNot Nothing Then
                Me.InterfaceStyle.MaxDate = Me.ProcessControl.CurrentMonthEndDate
                If reportType = CrystalReportTypeEnum.BreastfeedingInitiation OrElse reportType = CrystalReportTypeEnum.StateBreastfeedingInitiation Then
                    ' Both report types handled above get a five-year window, and any other type
                    ' gets one year. For example, a MaxDate on the 30th of a month gives a MinDate
                    ' on the 30th of that month five years earlier, which the next step moves to
                    ' the 1st.
                    Me.InterfaceStyle.MinDate = Me.InterfaceStyle.MaxDate.AddMonths(-60)
                Else
                    Me.InterfaceStyle.MinDate = Me.InterfaceStyle.MaxDate.AddMonths(-12)
                End If
                ' MinDate is snapped to the first day of its month so the earliest selectable
                ' month is whole.
                Me.InterfaceStyle.MinDate = New DateTime(Me.InterfaceStyle.MinDate.Year, Me.InterfaceStyle.MinDate.Month, 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the invoker state from the dialog and returns the report DataSet. Throws
    ''' NotSupportedException when there is neither a report dialog nor a DBHelper.
    ''' </summary>
    Protected Overrides Function GetReportData(ByVal reportDialog As System.Windows.Forms.Form) As System.Data.DataSet
        Dim ds As System.Data.DataSet = Nothing

        Try
            If TypeOf reportDialog Is frmReportDialogBase Then
                Dim baseRptDialog As frmReportDialogBase = CType(reportDialog, frmReportDialogBase)

                ' These assignments must happen before the call below, which reads FromDate,
                ' ToDate, ReportBy, IsSummary and OutputDestination from the invoker rather than
                ' from the dialog.
                Me.OutputDestination = baseRptDialog.OutputDestination
                Me.ReportPeriod = baseRptDialog.DisplayMonthRange
                Me.FromDate = baseRptDialog.ApplicationFromDate
                Me.ToDate = baseRptDialog.ApplicationToDate
                Me.IsSummary = baseRptDialog.IsSummary
                Me.ReportBy = baseRptDialog.ReportBy

                ' Enum.GetName passes the report-by level as its enum member name rather than its
                ' number. The spreadsheet flag is true only for SpreadSheet output. A progress
                ' dialog is requested only when the session is interactive and the style enables
                ' it.
                ds = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetBreastfeedingInitiationReportData(Me.FromDate, _
                                                                                                           Me.ToDate, _
                                                                                                           baseRptDialog.GranteeIDs, _
                                                                                                           baseRptDialog.AgencyIDs, _
                                                                                                           baseRptDialog.ServiceSiteIDs, _
                                                                                                           System.Enum.GetName(GetType(StateOfficeReportEnum), Me.ReportBy), _
                                                                                                           Me.IsSummary, _
                                                                                                           Me.OutputDestination = WIC.Reporting.OutputDestination.SpreadSheet, _
                                                                                                           Me.UserInteractive AndAlso Me.InterfaceStyle.ShowProgressDialog)
            ElseIf Me.DBHelper IsNot Nothing Then
                ' This path relies on FromDate, ToDate, ReportBy, IsSummary and OutputDestination
                ' having already been set on the invoker. It passes Nothing for the grantee,
                ' agency and site filters and has no progress argument.
                Dim manager As New WIC.Participant.ParticipantManager
                manager.DBHelper = Me.DBHelper
                ds = manager.GetBreastfeedingInitiationReportData(Me.FromDate, _
                                                                  Me.ToDate, _
                                                                  Nothing, _
                                                                  Nothing, _
                                                                  Nothing, _
                                                                  System.Enum.GetName(GetType(StateOfficeReportEnum), Me.ReportBy), _
                                                                  Me.IsSummary, _
                                                                  Me.OutputDestination = WIC.Reporting.OutputDestination.SpreadSheet)
            Else
                Throw New NotSupportedException
            End If
        Finally
            ' Runs even when the data call throws, so the subtitle always reflects IsSummary.
            If Me.IsSummary Then
                Me.ReportSubTitle = "Summary Report"
            Else
                Me.ReportSubTitle = "Detail Report"
            End If
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Extends the base definition with the subtitle and description parameters and with the column
    ''' mapping for the Data_TTX table, then attaches the data fetched earlier.
    ''' </summary>
    Protected Overrides Function GetReportDefinition() As WIC.Reporting.TTXReportDefinition
        Dim def As WIC.Reporting.TTXReportDefinition = MyBase.GetReportDefinition()
        Dim fieldMapping As List(Of WIC.Reporting.TTXFieldMapping)

        'Add parameters to the Report
        Dim reportParams As List(Of WIC.Reporting.ReportParameter) = def.GetDataDrivenCrystalParameters(False)
        ' def.SubName supplies the subtitle, which GetReportData sets to Summary Report or Detail
        ' Report.
        reportParams.Add(New WIC.Reporting.ReportParameter("RPTSUBTITLE", def.SubName))
        reportParams.Add(New WIC.Reporting.ReportParameter("DESCRIPTION", "Enrolled Infants Based on Selected Birthdates"))

        Dim tableMapping As New WIC.Reporting.TTXTableMapping("Data_TTX", String.Empty)
        fieldMapping = New List(Of WIC.Reporting.TTXFieldMapping)

        ' Grantee columns are included only when the base class reports IncludeGrantees. The
        ' agency and clinic columns that follow are always present.
        If MyBase.IncludeGrantees Then
            fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("GranteeId", "GranteeId", "Grantee ID", "@"))
            fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("GranteeName", "GranteeName", "Grantee Name", "@"))
        End If

        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("AgencyId", "AgencyId", "Agency ID", "@"))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("AgencyName", "AgencyName", "Agency Name", "@"))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("ServiceSiteId", "ServiceSiteId", "Clinic ID", "@"))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("ServiceSiteName", "ServiceSiteName", "Clinic Name", "@"))

        ' The ethnicity and race columns appear only in the detail report.
        If Not MyBase.IsSummary Then
            fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("EthnicityCode", "EthnicityCode", "Ethnicity Code", "@"))
            fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("Ethnicity", "Ethnicity", "Ethnicity", "@"))
            fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("RaceCode", "RaceCode", "Race Code", "@"))
            fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("Race", "Race", "Race", "@"))
        End If

        ' The columns from here on are the per-infant fields and are present in both summary and
        ' detail output. The date columns use the MM/dd/yyyy format, and the remaining columns use
        ' @.
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("StateWicId", "StateWicId", "State WIC ID", "@", ContentAlignment.BottomCenter))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("MomStateWicId", "MomStateWicId", "Mother's State WIC ID", "@", ContentAlignment.BottomCenter))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("DateOfBirth", "DateOfBirth", "Date of Birth", "MM\/dd\/yyyy", ContentAlignment.BottomCenter))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("DeliveryDate", "DeliveryDate", "Actual Delivery Date", "MM\/dd\/yyyy", ContentAlignment.BottomCenter))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("EverBreastfed", "EverBreastfed", "Ever Breastfed", "@", ContentAlignment.BottomCenter))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("BFStart", "BFStart", "Breastfeeding Start", "MM\/dd\/yyyy", ContentAlignment.BottomCenter))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("BFEnd", "BFEnd", "Breasfeeding End", "MM\/dd\/yyyy", ContentAlignment.BottomCenter))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("CertificationId", "CertificationId", "Certification ID", "@"))
        fieldMapping.Add(New WIC.Reporting.TTXFieldMapping("CertEffectiveDate", "CertEffectiveDate", "Certification Effective Date", "MM\/dd\/yyyy", ContentAlignment.BottomCenter))

        tableMapping.TTXFieldMappings = fieldMapping.ToArray()

        ' The mapping is attached before the spreadsheet step below, so the definition already
        ' holds the field list when its column ordinals are read.
        def.TTXTableMapping = tableMapping

        'set ordinals before persisting data
        If Me.OutputDestination = WIC.Reporting.OutputDestination.SpreadSheet Then
            ' Only for spreadsheet output, the period and subtitle are swapped, and the columns of
            ' ReportData are reordered to the definition's ordinals before the data is attached.
            def.SwapPeriodAndSubName()
            WIC.Common.DBUtil.SetOrdinals(Me.ReportData, def.GetColumnOrdinals())
        End If

        def.Data = Me.ReportData
        def.Parameters = reportParams.ToArray()
        Return def
    End Function

End Class
