' Provides a participation-versus-enrollment report whose three column groups cover the chosen
' month and the two months before it. The constructor fixes the report file, help topic, landscape
' layout and the dialog controls shown for the report type. GetReportData reads the dialog and
' saves the destination, period and month start into inherited properties. It then fetches the
' data from the participant service. GetReportDefinition later uses the saved month and the
' process-control month end to label the column groups and set the group headings. For spreadsheet
' output it also orders the data's columns.
Option Explicit On
Option Strict On

Imports WIC.Reporting
Imports System.Text
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Windows.Common

Public Class ParticipationVsMonthlyEnrollmentInvoker
    Inherits Windows.Reporting.ReportInvoker

#Region "Constructors"

    ''' <summary>
    ''' Only BvsP_Site gets a reduced dialog: month/year, clinic list and destination. Every other
    ''' type adds the report-by choices and the grantee and agency drop-downs.
    ''' </summary>
    Public Sub New(ByVal ReportType As CrystalReportTypeEnum, ByVal Icon As System.Drawing.Icon)
        MyBase.New(ReportType, Icon)
        ' The report file is resolved one folder above the application base directory.
        Me.ReportPath = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\rptPartVsEnroll.rpt").ToString
        Me.HelpTopicID = "98200"
        Me.PaperOrientation = WIC.Reporting.PaperOrientation.Landscape
        Select Case ReportType
            Case CrystalReportTypeEnum.BvsP_Site
                With Me.InterfaceStyle
                    .ShowMonthYear = True
                    .ShowClinicListBox = True
                    .ShowReportDestinationWithSpreadSheet = True
                End With
            Case Else
                With Me.InterfaceStyle
                    .ShowMonthYear = True
                    .ShowReportBy = True
                    .ShowReportByState = True
                    .ShowReportByAll = True
                    .ShowGranteeDropDown = True
                    .ShowAgencyDropDown = True
                    .ShowClinicListBox = True
                    .ShowReportDestinationWithSpreadSheet = True
                End With
        End Select

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Only frmReportDialogBase dialogs are accepted; any other form raises NotSupportedException.
    ''' </summary>
    Protected Overrides Function GetReportData(ByVal ReportDialog As System.Windows.Forms.Form) As System.Data.DataSet
        If TypeOf ReportDialog Is frmReportDialogBase Then
            Dim dialog As frmReportDialogBase = CType(ReportDialog, frmReportDialogBase)
            Me.OutputDestination = dialog.OutputDestination
            Me.ReportPeriod = dialog.DisplayMonthYear
            ' The chosen report month, which GetReportDefinition builds its group headings from.
            Me.FromDate = New Date(CInt(dialog.Year), CInt(dialog.Month), 1)

            Dim ReportBy As StateOfficeReportEnum
            ' BvsP_Site has no report-by control in its dialog, so its grouping is fixed to Site
            ' here.
            If Me.ReportType = CrystalReportTypeEnum.BvsP_Site Then
                ReportBy = StateOfficeReportEnum.Site
            Else
                ReportBy = dialog.ReportBy
            End If

            ' The grouping goes to the service as the enum member's name, for example "Site". The
            ' last argument tells the service whether the output is a spreadsheet.
            Return ServiceAgents.Instance.ParticipantServicesAgent.GetParticipationVsEnrollmentReport(dialog.YearMonth, _
                dialog.GranteeIDs, dialog.AgencyIDs, dialog.ServiceSiteIDs, _
                System.Enum.GetName(GetType(StateOfficeReportEnum), ReportBy), dialog.OutputDestination = OutputDestination.Spreadsheet)

        Else
            Throw New NotSupportedException
        End If
    End Function

    ''' <summary>
    ''' It extends the base definition with column mappings and three heading parameters. All of
    ''' these depend on FromDate, so GetReportData must run first.
    ''' </summary>
    Protected Overrides Function GetReportDefinition() As WIC.Reporting.TTXReportDefinition
        Dim reportDefinition As WIC.Reporting.TTXReportDefinition = MyBase.GetReportDefinition

        Dim reportParams As List(Of WIC.Reporting.ReportParameter) = reportDefinition.GetDefaultCrystalParameters(False)

        Dim fieldMappings As New List(Of TTXFieldMapping)
        ' Mappings are added in display order: description columns, optional grantee columns,
        ' agency and clinic, then groups A, B and C.
        fieldMappings.Add(New TTXFieldMapping("Description", "Description", "Total", "@"))
        fieldMappings.Add(New TTXFieldMapping("SubDescription", "SubDescription", "Grouping", "@"))

        'address any grantee columns
        If MyBase.IncludeGrantees Then
            ' Grantee columns are added only when the base class reports that grantees are
            ' included.
            fieldMappings.Add(New TTXFieldMapping("GranteeId", "GranteeId", "Grantee ID", "@"))
            fieldMappings.Add(New TTXFieldMapping("GranteeName", "GranteeName", "Grantee Name", "@"))
        End If

        ' endDate is the first day of the chosen month. Only its month and year take part in the
        ' comparisons below.
        Dim endDate As DateTime = Me.FromDate

        Dim currentMonthEnd As DateTime = Me.ProcessControl.CurrentMonthEndDate
        ' AddMonths crosses year boundaries, so a January current month end gives a December prior
        ' month end in the year before.
        Dim priorMonthEnd As DateTime = currentMonthEnd.AddMonths(-1)

        'Group A (Closeout)
        Dim AClosePart As String = endDate.AddMonths(-2).ToString("MMM yyyy")
        ' The three labels cover the chosen month and the two months before it. A chosen January
        ' gives November and December of the previous year for groups A and B.
        Dim ApriorPart As String = endDate.AddMonths(-1).ToString("MMM yyyy")
        Dim AcurrentPart As String = (endDate).ToString("MMM yyyy")

        'initialize so VB.net doesn't complain down below.
        'Group A
        Dim ACloseoutPartLabel As String = Nothing
        Dim ACloseoutEnrollLabel As String = Nothing
        Dim ACloseoutPercentLabel As String = Nothing

        'Group B (30 Day)
        Dim BCloseoutPartLabel As String = Nothing
        Dim BCloseoutEnrollLabel As String = Nothing
        Dim BCloseoutPercentLabel As String = Nothing

        'Group C Issuance Month
        Dim CcurrentPartLabel As String = Nothing
        Dim CcurrentEnrollLabel As String = Nothing
        Dim CcurrentPercentLabel As String = Nothing

        ' The labels depend on how the chosen month compares with the current month end. For the
        ' current month, say March, the groups read January closeout, February 30-day and March
        ' issued. For the prior month, February becomes closeout and March 30-day. Any other month
        ' labels all three as closeout.
        If currentMonthEnd.Month = endDate.Month AndAlso currentMonthEnd.Year = endDate.Year Then
            'Grouping A - closeout
            ACloseoutPartLabel = "C/O Part - " + AClosePart
            ACloseoutEnrollLabel = "C/O Enr - " + AClosePart
            ACloseoutPercentLabel = "C/O % - " + AClosePart

            'Grouping B - Prior Month 30day
            BCloseoutPartLabel = "30DY Part - " & ApriorPart
            BCloseoutEnrollLabel = "30DY Enr - " & ApriorPart
            BCloseoutPercentLabel = "30DY % - " & ApriorPart

            'Grouping C Issuance Month
            CcurrentPartLabel = "ISSD Part - " & AcurrentPart
            CcurrentEnrollLabel = "ISSD Enr - " & AcurrentPart
            CcurrentPercentLabel = "ISSD % - " & AcurrentPart

            reportParams.Add(New WIC.Reporting.ReportParameter("CLOSEHEADING", "Closeout - " + endDate.AddMonths(-2).
                ToString("MMMM yyyy")))
            ' Headings use full month names ("MMMM yyyy"), while column labels use abbreviated
            ' ones ("MMM yyyy").
            reportParams.Add(New WIC.Reporting.ReportParameter("PRIORHEADING", "30 Day - " + endDate.AddMonths(-1).
                ToString("MMMM yyyy")))
            reportParams.Add(New WIC.Reporting.ReportParameter("ISSUEHEADING", "Issue Month - " + endDate.
                ToString("MMMM yyyy")))

        ElseIf priorMonthEnd.Month = endDate.Month AndAlso priorMonthEnd.Year = endDate.Year Then
            'Grouping A - closeout
            ACloseoutPartLabel = "C/O Part - " + AClosePart
            ACloseoutEnrollLabel = "C/O Enr - " + AClosePart
            ACloseoutPercentLabel = "C/O % - " & AClosePart

            'Grouping B - Prior Month
            BCloseoutPartLabel = "C/O Part - " & ApriorPart
            BCloseoutEnrollLabel = "C/O Enr - " & ApriorPart
            BCloseoutPercentLabel = "C/O % - " & ApriorPart

            'Grouping C - 30day
            CcurrentPartLabel = "30DY Part - " & AcurrentPart
            CcurrentEnrollLabel = "30DY Enr - " & AcurrentPart
            CcurrentPercentLabel = "30DY % - " & AcurrentPart

            ' Each branch adds exactly one each of CLOSEHEADING, PRIORHEADING and ISSUEHEADING, so
            ' the report always receives all three.
            reportParams.Add(New WIC.Reporting.ReportParameter("CLOSEHEADING", "Closeout - " + endDate.AddMonths(-2).ToString("MMMM yyyy")))
            reportParams.Add(New WIC.Reporting.ReportParameter("PRIORHEADING", "Closeout - " + endDate.AddMonths(-1).ToString("MMMM yyyy")))
            reportParams.Add(New WIC.Reporting.ReportParameter("ISSUEHEADING", "30 Day - " + endDate.ToString("MMMM yyyy")))

        Else
            'Grouping A - closeout
            ACloseoutPartLabel = "C/O Part - " + AClosePart
            ACloseoutEnrollLabel = "C/O Enr - " + AClosePart
            ACloseoutPercentLabel = "C/O % - " & AClosePart

            'Grouping B - Prior Month
            BCloseoutPartLabel = "C/O Part - " & ApriorPart
            BCloseoutEnrollLabel = "C/O Enr - " & ApriorPart
            BCloseoutPercentLabel = "C/O % - " & ApriorPart

            'Grouping C Issuance Month
            CcurrentPartLabel = "C/O Part - " & AcurrentPart
            CcurrentEnrollLabel = "C/O Enr - " & AcurrentPart
            CcurrentPercentLabel = "C/O % - " & AcurrentPart

            ' Here the chosen month is neither the current nor the prior processing month, so the
            ' issue-month heading also reads as closeout.
            reportParams.Add(New WIC.Reporting.ReportParameter("CLOSEHEADING", "Closeout - " + endDate.AddMonths(-2).ToString("MMMM yyyy")))
            reportParams.Add(New WIC.Reporting.ReportParameter("PRIORHEADING", "Closeout - " + endDate.AddMonths(-1).ToString("MMMM yyyy")))
            reportParams.Add(New WIC.Reporting.ReportParameter("ISSUEHEADING", "Closeout - " + endDate.ToString("MMMM yyyy")))
        End If

        ' Agency and clinic columns always follow the description and any grantee columns and come
        ' before the three groups.
        fieldMappings.Add(New TTXFieldMapping("AgencyId", "AgencyId", "Agency ID", "@"))
        fieldMappings.Add(New TTXFieldMapping("AgencyName", "AgencyName", "Agency Name", "@"))
        fieldMappings.Add(New TTXFieldMapping("ServiceSiteId", "ServiceSiteId", "Clinic ID", "@"))
        fieldMappings.Add(New TTXFieldMapping("ServiceSiteName", "ServiceSiteName", "Clinic Name", "@"))

        'Grouping A
        fieldMappings.Add(New TTXFieldMapping("CloseoutParticipation", "CloseoutParticipation", ACloseoutPartLabel, "#,##0", Drawing.ContentAlignment.BottomRight))
        ' Only the header text varies by branch; the source column names stay fixed. Counts use
        ' "#,##0", percentages use "#,##0.0" with one decimal, and all are right-aligned.
        fieldMappings.Add(New TTXFieldMapping("CloseoutEnrollment", "CloseoutEnrollment", ACloseoutEnrollLabel, "#,##0", Drawing.ContentAlignment.BottomRight))
        fieldMappings.Add(New TTXFieldMapping("CloseoutPercentParticipation", "CloseoutPercentParticipation", ACloseoutPercentLabel, "#,##0.0", Drawing.ContentAlignment.BottomRight))

        'Grouping B
        fieldMappings.Add(New TTXFieldMapping("PriorParticipation", "PriorParticipation", BCloseoutPartLabel, "#,##0", Drawing.ContentAlignment.BottomRight))
        fieldMappings.Add(New TTXFieldMapping("PriorEnrollment", "PriorEnrollment", BCloseoutEnrollLabel, "#,##0", Drawing.ContentAlignment.BottomRight))
        fieldMappings.Add(New TTXFieldMapping("PriorPercentParticipation", "PriorPercentParticipation", BCloseoutPercentLabel, "#,##0.0", Drawing.ContentAlignment.BottomRight))

        'Grouping C
        fieldMappings.Add(New TTXFieldMapping("Participation", "Participation", CcurrentPartLabel, "#,##0", Drawing.ContentAlignment.BottomRight))
        fieldMappings.Add(New TTXFieldMapping("Enrollment", "Enrollment", CcurrentEnrollLabel, "#,##0", Drawing.ContentAlignment.BottomRight))
        fieldMappings.Add(New TTXFieldMapping("PercentParticipation", "PercentParticipation", CcurrentPercentLabel, "#,##0.0", Drawing.ContentAlignment.BottomRight))

        ' Every field mapping is attached to one table mapping named Data_TTX.
        Dim tableMapping As New TTXTableMapping("Data_TTX", String.Empty)
        tableMapping.TTXFieldMappings = fieldMappings.ToArray
        reportDefinition.TTXTableMapping = tableMapping

        If Me.OutputDestination = OutputDestination.Spreadsheet Then
            ' Only spreadsheet output reorders ReportData's columns to the definition's ordinals,
            ' which follow the mapping order built above.
            DBUtil.SetOrdinals(Me.ReportData, reportDefinition.GetColumnOrdinals)
        End If

        ' Assigned last so the defaults and all three heading parameters are included.
        reportDefinition.Parameters = reportParams.ToArray


        Return reportDefinition
    End Function

#End Region

End Class
