' Collects a date range, checks it, and then produces a class attendance report for the current
' staff member's agency. Clicking OK, or pressing Enter on the form, first runs Verify, which
' throws if the range is incomplete, in the future, or reversed. If it passes, the handler fetches
' the attendance items, converts each class time in place, and hands them to GenerateReport.
' GenerateReport adds the six report parameters and routes the output to a printer, a file or the
' viewer. The load handler creates mResource for the form icon, and GenerateReport sets it to
' Nothing when it finishes.
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Shared.Settings
Imports WIC.Shared.Security
Imports WIC.Calendar
Imports WIC.ServiceAgents
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports System.Text
Imports WIC.Windows.Common

Namespace WIC.Windows.Calendar
Public Class frmGenerateClassAttendance
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Fields "
    ''' <summary>
    ''' The value is kept as text and converted with CDbl at the comparison, where it is matched
    ''' against Asc of the pressed key; 13 is the carriage return that Enter produces.
    ''' </summary>
    Private Const EnterKey As String = "13"

    Private mResource As WIC.Common.ResourceManager
    ''' <summary>
    ''' Shared by every Verify call and cleared at the start of each one, so rules never carry over
    ''' between clicks.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
#End Region

#Region " Methods"
    ''' <summary>
    ''' Only reached after Verify has passed, so both date controls hold values when they are
    ''' converted with CStr. The staff member parameter is built as last name, a space, then first
    ''' name.
    ''' </summary>
    Private Sub GenerateReport(ByVal classAttendanceListItems As ClassAttendanceListItems)
        Dim reportParameters() As ReportParameter
        Dim reportParameter As New ReportParameter()
        Dim reportEngine As New ReportEngine
        Dim userName As New StringBuilder
        Dim authenticationManager As New WIC.Shared.Security.AuthenticationManager
        Dim reportManager As New WIC.Windows.Reporting.ReportManager
        Dim userProfile As WIC.Security.UserProfile
        Try
            ' The profile is looked up on every call from the signed-in user's id, so the name
            ' always matches the current login.
            userProfile = ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(authenticationManager.CurrentUser.UserId)

            userName.Append(userProfile.LastName)
            userName.Append(" ")
            userName.Append(userProfile.FirstName)

            'Array contains information about parameter names. The first  
            'position of this array is critical because it contains th first 
            'parameter of the report and so on.   
            reportParameters = CType(Array.CreateInstance(reportParameter.GetType, 6), ReportParameter())
            reportParameters(0) = New WIC.Reporting.ReportParameter
            reportParameters(0).Name = "parReportName"
            reportParameters(0).Value = "Class Attendance Report"

            reportParameters(1) = New WIC.Reporting.ReportParameter
            reportParameters(1).Name = "parStaffMember"
            reportParameters(1).Value = userName.ToString

            reportParameters(2) = New WIC.Reporting.ReportParameter
            reportParameters(2).Name = "parFrom"
            reportParameters(2).Value = CStr(uccFrom.Value)

            reportParameters(3) = New WIC.Reporting.ReportParameter
            reportParameters(3).Name = "parTo"
            reportParameters(3).Value = CStr(uccTo.Value)

            reportParameters(4) = New WIC.Reporting.ReportParameter
            reportParameters(4).Name = "parSysName"
            reportParameters(4).Value = System.Environment.MachineName

            reportParameters(5) = New WIC.Reporting.ReportParameter
            reportParameters(5).Name = "parDoh"
            reportParameters(5).Value = WIC.LocalCache.BusinessRules.GetReportHeading

            ' Each branch builds its own report definition from the same items and parameters. If
            ' the destination is none of these three values, nothing is produced and no error is
            ' raised.
            If (ctlReportDestination.OutputDestination = OutputDestination.Printer) Then
                WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New ClassAttendanceReportDefinition(classAttendanceListItems, reportParameters), PrinterType.NarrowReport, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)
            ElseIf (ctlReportDestination.OutputDestination = OutputDestination.File) Then
                WIC.Windows.Reporting.ReportManager.SendReportToFile(New ClassAttendanceReportDefinition(classAttendanceListItems, reportParameters), OutputFileFormat.Excel, Nothing)
            ElseIf (ctlReportDestination.OutputDestination = OutputDestination.Viewer) Then
                WIC.Windows.Reporting.ReportManager.SendReportToViewer(New ClassAttendanceReportDefinition(classAttendanceListItems, reportParameters), PrinterType.NarrowReport, 1, PaperOrientation.Portrait, False)
            End If
        Catch ex As Exception
            ' Failures are reported here and not rethrown, so the OK handler carries on to its
            ' Finally block as normal.
            HandleException(ex, Me.Text)
        Finally
            reportParameter = Nothing
            authenticationManager = Nothing
            userProfile = Nothing
            mResource = Nothing
            reportManager = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Runs every check before raising anything, so one exception can carry all the problems at
    ''' once. For example, if both dates are empty, two rules are added, each tagged with its own
    ''' control.
    ''' </summary>
    Private Sub Verify()
        Dim resourceManager As New WIC.Common.ResourceManager
        Try
            mBrokenRules.Clear()
            ClearHalo()

            'Verify the mandatory fields first.
            If uccFrom.Value Is DBNull.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, _
                                 resourceManager.GetString(10032).Replace("{Control Label}", "Date Range From "), "", CStr(uccFrom.Tag))
            End If
            If uccTo.Value Is DBNull.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, _
                                 resourceManager.GetString(10032).Replace("{Control Label}", "Date Range To "), "", CStr(uccTo.Tag))
            End If

            ' Date comparisons happen only when both values are present, which keeps CDate away
            ' from DBNull.
            If Not uccTo.Value Is DBNull.Value And Not uccFrom.Value Is DBNull.Value Then
                ' Compares against Now, including the time of day. Any date later than this moment
                ' fails with message 10126.
                If CDate(uccFrom.Value) > Now Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, resourceManager.GetString(10126), "", CStr(uccFrom.Tag))
                End If
                If CDate(uccTo.Value) > Now Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, resourceManager.GetString(10126), "", CStr(uccTo.Tag))
                End If
                ' For example, From of the 10th and To of the 5th adds message 10269, attached to
                ' the From control.
                If CDate(uccTo.Value) < CDate(uccFrom.Value) Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, resourceManager.GetString(10269).Replace("{Control Label}", "the From date"), "", CStr(uccFrom.Tag))
                End If
            End If
        Catch ex As Exception
            ' Unexpected errors during checking become broken rules, so they also surface as a
            ' verification failure.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, ex.Message, "", "")
        Finally
            resourceManager = Nothing
            ' Throwing from Finally means Verify returns normally only when no rule was broken.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub
#End Region

#Region " Control Events "
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim classAttendanceListItems As ClassAttendanceListItems
        Dim utilities As WIC.Common.Utilities
        Try
            ' Any broken rule throws here, which skips both the service call and the report.
            Verify()

            Dim agencyId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId

            classAttendanceListItems = ServiceAgents.Instance.CalendarServicesAgent.GetClassAttendance(agencyId, CDate(uccFrom.Value), CDate(uccTo.Value))

            ' Each ClassTime is overwritten in place with its converted form before the items
            ' reach the report.
            For Each II As ClassAttendanceListItem In classAttendanceListItems
                II.ClassTime = WIC.Common.Utilities.ConvertStringToTime(II.ClassTime)
            Next

            GenerateReport(classAttendanceListItems)
        Catch ex As Exception
            ' Verification failures land here as well and are shown with the form's title.
            HandleException(ex, Me.Text)
        Finally
            classAttendanceListItems = Nothing
            utilities = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub frmGenerateClassAttendance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            ' The help file is looked for one folder above the application's base directory.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
            mResource = New WIC.Common.ResourceManager
            Me.Icon = mResource.GetIcon(4042)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub frmGenerateClassAttendance_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Reuses the OK handler, so Enter runs the same verification and reporting path as
        ' clicking OK.
        If Asc(e.KeyChar) = CDbl(EnterKey) Then
            btnOK_Click(sender, e)
        End If
    End Sub
#End Region

End Class
End Namespace
