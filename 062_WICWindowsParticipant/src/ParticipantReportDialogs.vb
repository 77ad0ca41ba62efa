' Shared routines that drive two participant reports from start to finish: each opens the report
' criteria dialog, and only when the user confirms it does it fetch the data from the participant
' services, build a named parameter array and hand a report definition to ReportManager. The
' destination chosen in the dialog selects viewer, printer or file; the mid-certification report
' also supports Excel export. Both routines use GetUserName for the user-name parameter and
' BusinessRules for the heading and the grantee flag. Each routine reads every dialog property
' inside its Using block, before the dialog is disposed.
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.Common
Imports WIC.Windows.Charting
Imports WIC.Charting
Imports WIC.Reporting
Imports WIC.LocalCache
Imports WIC.Shared.Settings
Imports Microsoft.VisualBasic
Imports System.Windows.Forms

''' <summary>
''' Declared MustInherit and holding only Shared members, so callers use the class name and never
''' create an instance.
''' </summary>
Public MustInherit Class ParticipantReportDialogs
    ''' <summary>
    ''' Any exception while creating the AuthenticationManager or reading CurrentUser.FullName is
    ''' swallowed and an empty string is returned, so a failed lookup leaves the USERNAME parameter
    ''' blank instead of stopping the report.
    ''' </summary>
    Private Shared Function GetUserName() As String
        Dim userName As String
        Try
            Dim am As New WIC.Shared.Security.AuthenticationManager
            userName = am.CurrentUser.FullName
        Catch ex As Exception
            userName = String.Empty
        End Try
        Return userName
    End Function
    ''' <summary>
    ''' Runs the staff activity report for the given report type, whose title and ID come from
    ''' ResourceManager; the icon is only applied to the dialog.
    ''' </summary>
    Public Shared Sub GenerateStaffActivityReport(ByVal Icon As Icon, ByVal ReportType As WIC.Common.CrystalReportTypeEnum)

        ' The Using block disposes the dialog at the end, so every dialog value needed later is
        ' read inside it.
        Using frm As New frmReportDialogBase()

            frm.Icon = Icon
            frm.ReportType = ReportType
            ' Any result other than OK, such as Cancel, skips the whole body and nothing is
            ' fetched or output.
            If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                Dim serviceSiteIDs As String = frm.ServiceSiteIDs

                'the calling code passes the Service Site Agency concatenated, 
                'take the right portion, the ServiceSiteID
                If Not String.IsNullOrEmpty(serviceSiteIDs) AndAlso serviceSiteIDs.Contains(",") Then
                    ' Everything after the first comma is kept, so "12,34" returns "34".
                    serviceSiteIDs = serviceSiteIDs.Substring(serviceSiteIDs.IndexOf(",") + 1)
                End If
                Dim rptData As ReportData = New ReportData()

                ' ReportBy goes to the data query here and is also sent to the report below, by
                ' name, as REPORTBY, so both always match the same dialog choice.
                Using data As DataSet = ServiceAgents.ServiceInstance.ParticipantServices().GetStaffActivityReportData(frm.Month, frm.Year, frm.ReportBy, serviceSiteIDs, frm.AgencyIDs)
                    rptData.SetReportData(data)
                End Using

                'create the parameter list
                Dim headingText As String = BusinessRules.GetReportHeading()
                Dim titleText As String = ResourceManager.GetReportTitle(ReportType)
                Dim period As String = frm.DisplayMonthYear
                Dim reportID As String = ResourceManager.GetReportID(ReportType)
                Dim userName As String = ParticipantReportDialogs.GetUserName()
                Dim includeGrantees As Boolean = BusinessRules.GetIncludeGranteesEnabled
                ' A VB array bound of 6 gives seven slots, 0 through 6, and each one is filled
                ' below; adding a parameter means raising this bound.
                Dim parameters(6) As ReportParameter

                parameters(0) = New ReportParameter()
                parameters(0).Name = "RPTHEADING"
                parameters(0).Value = headingText

                parameters(1) = New ReportParameter()
                parameters(1).Name = "RPTSUBNAME"
                parameters(1).Value = titleText

                parameters(2) = New ReportParameter()
                parameters(2).Name = "RPTPERIOD"
                parameters(2).Value = period

                parameters(3) = New ReportParameter()
                parameters(3).Name = "USERNAME"
                parameters(3).Value = userName

                parameters(4) = New ReportParameter()
                parameters(4).Name = "RPTID"
                parameters(4).Value = reportID

                parameters(5) = New ReportParameter()
                parameters(5).Name = "INCLUDEGRANTEES"
                ' A VB Boolean True converts to -1, so True And 1 gives 1 and False And 1 gives 0;
                ' CByte then CStr turns this into the text "1" or "0".
                parameters(5).Value = CStr(CByte(includeGrantees And 1))

                parameters(6) = New ReportParameter()
                parameters(6).Name = "REPORTBY"
                ' Enum.GetName sends the member name, for example "Participant", not the number; a
                ' ReportBy value with no matching member in StateOfficeReportEnum gives Nothing.
                parameters(6).Value = [Enum].GetName(GetType(WIC.Common.StateOfficeReportEnum), frm.ReportBy)

                rptData.SetReportParameters(parameters)
                ' The title doubles as the report name that is passed into each definition below.
                rptData.ReportName = titleText

                ' Only Viewer, Printer and File are handled here; any other destination, including
                ' Excel, matches no case and the fetched report is silently dropped.
                Select Case frm.OutputDestination

                    Case OutputDestination.Viewer
                        ' The last constructor argument is True only when the report is by
                        ' Participant; each of the three destinations repeats this same choice, so
                        ' a change to the flag must be made in all six constructions.
                        If frm.ReportBy = StateOfficeReportEnum.Participant Then

                            Dim rptDef As StaffActivityReportDefinition = New StaffActivityReportDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName, True)
                            ReportManager.SendReportToViewer(rptDef)
                        Else

                            Dim rptDef As StaffActivityReportDefinition = New StaffActivityReportDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName, False)
                            ReportManager.SendReportToViewer(rptDef)
                        End If

                    Case OutputDestination.Printer
                        If frm.ReportBy = StateOfficeReportEnum.Participant Then

                            Dim rptDef As New StaffActivityReportDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName, True)
                            ReportManager.SendReportToPrinter(rptDef)
                        Else

                            Dim rptDef As New StaffActivityReportDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName, False)
                            ReportManager.SendReportToPrinter(rptDef)
                        End If

                    Case OutputDestination.File
                        If frm.ReportBy = StateOfficeReportEnum.Participant Then

                            Dim rptDef As StaffActivityReportDefinition = New StaffActivityReportDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName, True)
                            ReportManager.SendReportToFile(rptDef)
                        Else

                            Dim rptDef As StaffActivityReportDefinition = New StaffActivityReportDefinition(rptData.GetReportData, rptData.GetReportParameters, rptData.ReportName, False)
                            ReportManager.SendReportToFile(rptDef)
                        End If
                End Select
            End If
        End Using
    End Sub


    ''' <summary>
    ''' Runs the mid-certification assessment report; unlike the staff report, it also exports to
    ''' Excel with grantee columns shown or hidden according to the include-grantees setting.
    ''' </summary>
    Public Shared Sub GenerateMidCertificationAssessmentReport(ByVal Icon As Icon, ByVal ReportType As WIC.Common.CrystalReportTypeEnum)
        Using frm As New frmReportDialogBase()
            frm.Icon = Icon
            frm.ReportType = ReportType
            If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                'get the data
                Dim includeGrantees As Boolean = BusinessRules.GetIncludeGranteesEnabled
                ' The grantee setting is read before the query because it decides both the
                ' INCLUDEGRANTEES parameter and the Excel column layout; the filter mode enum is
                ' passed to the service as its Integer value.
                Dim Data As WIC.Participant.MidCertAssessmentReportListItems = ServiceAgents.Instance.ParticipantServicesAgent().GetMidCertAssessmentReportData(frm.ApplicationFromDate, frm.ApplicationToDate, frm.GranteeIDs, frm.AgencyIDs, frm.ServiceSiteIDs, frm.WicCategoryIDs, CInt(frm.MidCertificationFilterMode))

                'build the report header
                Dim headingText As String = BusinessRules.GetReportHeading()
                ' The rank value is sent as text, in the RPTBY parameter.
                Dim reportByRank As String = CStr(frm.ReportByRank)
                'build the title bar
                Dim titleText As String = ResourceManager.GetReportTitle(ReportType)
                Dim reportId As String = ResourceManager.GetReportID(ReportType)
                ' Same Boolean-to-bit conversion as the staff report: True becomes 1 and False
                ' becomes 0.
                Dim includeGranteeBit As Byte = CByte(includeGrantees And 1)
                'build the subtitle
                Dim subTitle As String = frm.ReportSubTitle

                'get the date range for the bottom left of report
                Dim displayDateRange As String = frm.DisplayDateRange

                'get the user's name for the bottom center of report
                Dim userName As String = ParticipantReportDialogs.GetUserName()

                'Build the parameter list.
                Dim parameters(7) As ReportParameter
                ' Eight slots, 0 through 7; compared with the staff report, RPTPERIOD carries a
                ' date range, RPTSUBTITLE is added, and the grouping goes in RPTBY rather than
                ' REPORTBY.
                parameters(0) = New ReportParameter()
                parameters(0).Name = "RPTHEADING"
                parameters(0).Value = headingText
                parameters(1) = New ReportParameter()
                parameters(1).Name = "RPTSUBNAME"
                parameters(1).Value = titleText
                parameters(2) = New ReportParameter()
                parameters(2).Name = "RPTPERIOD"
                parameters(2).Value = displayDateRange
                parameters(3) = New ReportParameter()
                parameters(3).Name = "USERNAME"
                parameters(3).Value = userName
                parameters(4) = New ReportParameter()
                parameters(4).Name = "RPTID"
                parameters(4).Value = reportId
                parameters(5) = New ReportParameter()
                parameters(5).Name = "INCLUDEGRANTEES"
                parameters(5).Value = CStr(includeGranteeBit)
                parameters(6) = New ReportParameter()
                parameters(6).Name = "RPTSUBTITLE"
                parameters(6).Value = subTitle
                parameters(7) = New ReportParameter()
                parameters(7).Name = "RPTBY"
                parameters(7).Value = reportByRank

                ' The typed list is converted into a DataSet; the definition receives both the
                ' list and the DataSet, and the DataSet is disposed only after whichever output
                ' branch runs.
                Using reportData As System.Data.DataSet = ObjectTranslator.toDataSet(Data, GetType(WIC.Participant.MidCertAssessmentReportListItems), GetType(WIC.Participant.MidCertAssessmentReportListItem))
                    Dim reportDefinition = New MidCertAssessmentReportDefinition(Data, parameters)
                    reportDefinition.Name = titleText
                    reportDefinition.Data = reportData

                    Select Case frm.OutputDestination
                        ' Viewer and printer calls pass the printer type, a count of 1, and
                        ' landscape orientation explicitly; the printer call also requests no
                        ' duplex.
                        Case OutputDestination.Viewer
                            'pop up the Crystal viewer on screen
                            WIC.Windows.Reporting.ReportManager.SendReportToViewer(reportDefinition, PrinterType.Laser, 1, PaperOrientation.Landscape, False)

                        Case OutputDestination.Printer
                            'don't show a printer dialog to the user, set up to print automatically
                            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(reportDefinition, PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.NotDuplexed)

                        ' File output is written in PDF format, with Nothing passed as the final
                        ' argument.
                        Case OutputDestination.File
                            WIC.Windows.Reporting.ReportManager.SendReportToFile(reportDefinition, OutputFileFormat.Pdf, Nothing)

                        ' Excel output is handled only in this report; the staff activity report
                        ' has no such case.
                        Case OutputDestination.Excel

                            'dump it into excel
                            'wic-2505 - new code to remove common columns with addresses - in case of SCCA report - and includes name, ids, auth reps

                            Dim exportToExcelView1 As New WIC.Windows.Reporting.ExportToExcel()
                            ' This empty list item is used only as the target of the lambdas
                            ' below, so column names come from the property references themselves
                            ' rather than from typed strings.
                            Dim listItem As New WIC.Participant.MidCertAssessmentReportListItem()
                            Dim delCertColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.GranteeId)
                            Dim delGrantColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.GranteeName)
                            Dim delAgencyColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.AgencyId)
                            Dim delAgencyNameColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.AgencyName)
                            Dim delClinicColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.ServiceSiteId)
                            Dim delClinicNameColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.ServiceSiteName)
                            Dim delWicStatusColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.WicStatus)
                            Dim delWicStatusDescColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.WicStatusDescription)
                            Dim delHouseholdColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.HouseHoldId)
                            Dim delStateWICIdColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.StateWicId)
                            Dim delParticipantColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.ParticipantName)
                            Dim delDobColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.DateOfBirth)
                            Dim delAuthRepColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.AuthRepName)
                            Dim delTelephoneColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.FormattedTelephone1)
                            Dim delLdtuColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.LastDateToUse)
                            Dim delEffColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.CertEffectiveDate)
                            Dim delEndColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.CertEndDate)
                            Dim delCertDueColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.MidCertDueDate)
                            Dim delCertCompColName As String = WIC.Common.Utilities.GetPropertyName(Function() listItem.MidCertCompletedDate)
                            'wic-2505 - set display seq for excel dataset with no datagrids
                            'wic-2505 - display names for each col for excel dataset
                            Dim dgdisplayColNames As New ArrayList
                            Dim dboutDisplayFormat As New ArrayList
                            Dim dataReportColumnOutputSequence() As String
                            ' Three parallel lists are built: the column order, the header text
                            ' and the Excel column formats, and their positions must stay aligned;
                            ' with grantees there are 18 of each and DateOfBirth is the 11th,
                            ' column K, formatted MM/dd/yyyy.
                            If includeGrantees Then
                                Dim excelColumnOutputSequence() As String = {delCertColName, delGrantColName, delAgencyColName, delAgencyNameColName, delClinicColName, delClinicNameColName, delWicStatusDescColName, delHouseholdColName, delStateWICIdColName, delParticipantColName, delDobColName, delAuthRepColName, delTelephoneColName, delLdtuColName, delEffColName, delEndColName, delCertDueColName, delCertCompColName}
                                ' Grantee ID and Grantee Name come first here, so every later
                                ' column sits two letters to the right of where it appears in the
                                ' no-grantee layout.
                                dataReportColumnOutputSequence = excelColumnOutputSequence

                                'wic-2505 - with grantee - display names for each col for excel dataset
                                Dim excelDisplayColNames() As String = {"Grantee ID", "Grantee Name", "Agency ID", "Agency Name", "Clinic ID", "Clinic Name", "WIC Category", "Household ID", "State WIC ID", "Name", "Date of Birth", "Auth Rep Name", "Telephone", "LDTU", "Certification Effective", "Certification End", "Mid-certification Due", "Mid-certification Completed"}
                                dgdisplayColNames = New ArrayList(excelDisplayColNames)

                                'wic-2505 - with grantee
                                Dim excelOutputFormatSequence() As String = {"A:A,@", "B:B,@", "C:C,@", "D:D,@", "E:E,@", "F:F,@", "G:G,@", "H:H,@", "I:I,@", "J:J,@", "K:K,MM/dd/yyyy", "L:L,@", "M:M,@", "N:N,MM/dd/yyyy", "O:O,MM/dd/yyyy", "P:P,MM/dd/yyyy", "Q:Q,MM/dd/yyyy", "R:R,MM/dd/yyyy"}
                                dboutDisplayFormat = New ArrayList(excelOutputFormatSequence)
                            Else
                                ' Without grantees the list has 16 entries, so DateOfBirth becomes
                                ' the 9th, column I, and LDTU through the completed date become L
                                ' through P, as the format list below expects.
                                Dim excelColumnOutputSequence() As String = {delAgencyColName, delAgencyNameColName, delClinicColName, delClinicNameColName, delWicStatusDescColName, delHouseholdColName, delStateWICIdColName, delParticipantColName, delDobColName, delAuthRepColName, delTelephoneColName, delLdtuColName, delEffColName, delEndColName, delCertDueColName, delCertCompColName}
                                dataReportColumnOutputSequence = excelColumnOutputSequence
                                'wic-2505 - without grantee - display names for each col for excel dataset
                                Dim excelDisplayColNames() As String = {"Agency ID", "Agency Name", "Clinic ID", "Clinic Name", "WIC Category", "Household ID", "State WIC ID", "Name", "Date of Birth", "Auth Rep Name", "Telephone", "LDTU", "Certification Effective", "Certification End", "Mid-certification Due", "Mid-certification Completed"}
                                dgdisplayColNames = New ArrayList(excelDisplayColNames)

                                'wic-2505 - without grantee
                                Dim excelOutputFormatSequence() As String = {"A:A,@", "B:B,@", "C:C,@", "D:D,@", "E:E,@", "F:F,@", "G:G,@", "H:H,@", "I:I,MM/dd/yyyy", "J:J,@", "K:K,@", "L:L,MM/dd/yyyy", "M:M,MM/dd/yyyy", "N:N,MM/dd/yyyy", "O:O,MM/dd/yyyy", "P:P,MM/dd/yyyy"}
                                dboutDisplayFormat = New ArrayList(excelOutputFormatSequence)
                            End If
                            'wic-2505 - set display seq for excel dataset with no datagrids
                            If reportData.Tables.Count > 0 Then
                                ' The first table's columns are set to the chosen order so that
                                ' they match the header and format lists passed to SaveAsExcel;
                                ' when the DataSet has no tables this step is skipped, and the
                                ' export is still called with the same title, heading, user name,
                                ' date range and subtitle as the printed report.
                                DBUtil.SetOrdinals(reportData.Tables(0), dataReportColumnOutputSequence)
                            End If
                            'wic-2505 - call new export to excel
                            exportToExcelView1.SaveAsExcel(reportData, titleText, reportId, Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape, dgdisplayColNames, headingText, userName, dboutDisplayFormat, displayDateRange, "", subTitle)
                    End Select
                End Using
            End If
        End Using
    End Sub
End Class
