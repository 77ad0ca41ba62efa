' Collects a vendor percentage and produces the routine monitoring schedule report for it. On load
' the form reads the current user's profile and keeps the staff member name in a field. When OK is
' clicked, Verify checks the percentage text box. GenerateRoutineMonitoringReport then fetches the
' report rows as XML from the vendor service, translates them into a list and blanks missing
' address fields. It sends a report definition with four parameters to the printer, a PDF file or
' the viewer chosen in the destination control. A second generator builds the outstanding
' application report the same way, with one heading parameter and portrait layout.
Imports WIC.Vendor
Imports WIC.Shared.Security
Imports WIC.Shared
Imports WIC.Security
Imports WIC.ServiceAgents

''' <summary>
''' The caller learns the outcome through DialogResult: OK after report generation returns, Cancel
''' from the Cancel button; a verification failure sets neither, so the form stays open.
''' </summary>
Public Class frmRoutineMonitoringSchedule

#Region "               Declarations          "     'Use for declaration of variables, objects, events..."

    'Percent of vendors entered by the user integer
    Private mPercentageOfVendors As Integer

    'Staff member full name, it is used to print on the report
    Private mStaffMemberName As String

    Private mReportmanager As New WIC.Windows.Reporting.ReportManager

    ''' <summary>
    ''' Sent as the value of the RptName report parameter.
    ''' </summary>
    Private Const RoutineMonitoringScheduleReport As String = "Routine Monitoring Schedule Report"

#End Region

#Region "                Methods              "       'Use for functions and subs
    '********************************************************************************
    ' Property:  Percent of Vendors
    '
    ' Purpose:   Allows the user to enter the percent of vendor.
    '
    '********************************************************************************

    'Property used to get and set percent of vendor.
    Public Property PercentageOfVendors() As Integer
        Get
            Return mPercentageOfVendors
        End Get
        Set(ByVal Value As Integer)
            mPercentageOfVendors = Value
        End Set
    End Property
    '********************************************************************************
    ' Procedure:    GenerateRoutineMonitoringReport
    '
    ' Purpose:      Generate and Print the Routine Monitoring Schedule Report
    '
    ' Parameters:   None
    '
    ' Calls:        ServiceInstance.VendorServices().GetRoutineMonitoringReportListItems
    '               ReportManager.SendReportToPrinter( )
    '               ReportManager.SendReportToFile( )
    '               ReportManager.SendReportToViewer( )
    '
    '
    ' Events:       None
    '
    ' Notes:        None
    '
    ' Created:      03/10/2008
    '
    ' Modification History:
    '
    '********************************************************************************

    Private Sub GenerateRoutineMonitoringReport()

        'Declare variables
        Dim rmScheduleReport As New RoutineMonitoringReportListItems
        Dim xlt As New DRALENIA.BPDS.DataAccess.Translator
        Dim reportListItemconv As String
        Dim rptEngine As New WIC.Windows.Reporting.ReportEngine
        Dim paramSettings As New WIC.Windows.Reporting.PrintSettings
        Dim oResM As New WIC.Common.ResourceManager
        Dim parameters As New WIC.Reporting.ReportParameter
        Dim arParameters() As WIC.Reporting.ReportParameter

        Try
            ' Verify has already rejected empty text and values whose Val lies outside 1 to 100,
            ' so for input such as 25 Convert.ToInt16 yields 25, which is the argument the service
            ' receives; the reply is XML text.
            reportListItemconv = ServiceInstance.VendorServices.GetRoutineMonitoringReportListItems _
                                        (Convert.ToInt16(Me.txtPercentageOfVendorsToInclude.Text))

            ' The translator fills the collection created in the declarations from the XML reply,
            ' so the target exists before the call.
            xlt.fromXML(reportListItemconv, rmScheduleReport)

            ' With no rows, nothing is sent and the message for resource id 10204 is shown; the
            ' method still returns normally, so btnOK_Click goes on to set DialogResult to OK.
            If Not rmScheduleReport Is Nothing And rmScheduleReport.Count > 0 Then

                Dim rmScheduleReportItem As RoutineMonitoringReportListItem
                ' Replaces Nothing in the second address line and the city with empty strings, so
                ' the report definition receives strings for these two fields on every row.
                For Each rmScheduleReportItem In rmScheduleReport
                    If rmScheduleReportItem.PhysicalAddress2 Is Nothing Then
                        rmScheduleReportItem.PhysicalAddress2 = String.Empty
                    End If
                    If rmScheduleReportItem.PhysicalCity Is Nothing Then
                        rmScheduleReportItem.PhysicalCity = String.Empty
                    End If
                Next

                ' The parameters object is used only to supply the ReportParameter type; the array
                ' has four slots, indexes 0 to 3, and each is filled below before the report is
                ' sent.
                arParameters = Array.CreateInstance(parameters.GetType, 4)
                '
                arParameters(0) = New WIC.Reporting.ReportParameter
                arParameters(0).Name = "RPTHEADING"
                ' The heading comes from the cached business rules, while the outstanding
                ' application report below uses a fixed heading.
                arParameters(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading
                '
                arParameters(1) = New WIC.Reporting.ReportParameter
                arParameters(1).Name = "RPTPERCENT"
                ' For input " 25 " the trimmed text gives "25 % of Vendors Included".
                arParameters(1).Value = Me.txtPercentageOfVendorsToInclude.Text.Trim & " % of Vendors Included"
                '
                arParameters(2) = New WIC.Reporting.ReportParameter
                arParameters(2).Name = "RptName"
                arParameters(2).Value = RoutineMonitoringScheduleReport
                '
                arParameters(3) = New WIC.Reporting.ReportParameter
                arParameters(3).Name = "UserName"
                ' Nothing here if StaffMember failed during form load.
                arParameters(3).Value = Me.mStaffMemberName
                ' Exactly one destination branch runs; for any other OutputDestination value no
                ' report is produced, yet the method returns normally.
                If Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Printer Then

                    ' Printed on the default printer type in landscape, simplex, with a new report
                    ' definition built from the filled list and the four parameters.
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New RoutineMonitoringReportDefinition(rmScheduleReport, arParameters), _
                                                                WIC.Shared.Settings.PrinterType.Default, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Simplex)
                ElseIf Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.File Then

                    ' Written in PDF format; the third argument is passed as Nothing.
                    WIC.Windows.Reporting.ReportManager.SendReportToFile _
                         (New RoutineMonitoringReportDefinition(rmScheduleReport, arParameters), WIC.Reporting.OutputFileFormat.PDF, Nothing)

                ElseIf Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Viewer Then

                    ' Shown in the viewer in landscape, matching the printed layout.
                    WIC.Windows.Reporting.ReportManager.SendReportToViewer(New RoutineMonitoringReportDefinition(rmScheduleReport, arParameters), _
                                                               WIC.Shared.Settings.PrinterType.Default, 1, WIC.Reporting.PaperOrientation.Landscape, False)
                End If
            Else
                MsgBox(oResM.GetString(10204D), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            'Throw Error message
            Throw ex
        Finally
            'set variables equal to nothing
            rptEngine = Nothing
            ' Only references are cleared here; any exception caught above has already been
            ' rethrown and still leaves the method.
            paramSettings = Nothing
            parameters = Nothing

            rmScheduleReport = Nothing
        End Try
    End Sub


    '********************************************************************************
    ' Procedure:    txtPercentageOfVendorsToInclude_KeyPress
    '
    ' Purpose:      Validates if the key pressed in Perecnt of Vendor to include
    '               textBox is numeric.
    '
    ' Parameters:   sender object
    '               e keyPressEvent
    ' Calls:        WIC.Common.Utilities.IsNumericCharacter
    ' Depends on:
    '
    ' Modified:     03/10/2008
    '
    ' Modification History:
    '
    '********************************************************************************

    Private Sub txtPercentageOfVendorsToInclude_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPercentageOfVendorsToInclude.KeyPress
        Dim res As Boolean
        ' AscW gives the character code of the typed key for the numeric check.
        res = WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        ' Setting Handled to True discards the keystroke, so any character the check rejects never
        ' reaches the text box.
        e.Handled = Not (res)
    End Sub
    '******************************************************************************
    'Procedure: Verify
    '
    'Purpose:   Verify required control inputs.
    '
    'Calls:     WIC.Common.ResourceManager.GetString
    '
    '****************************************************************************************
    Private Sub Verify()
        '
        Dim oResM As New WIC.Common.ResourceManager
        ' Collects every rule violation found below so they can be raised together in one
        ' exception.
        Dim vRules As New DRALENIA.BPDS.Rules

        Try
            vRules.Clear()
            '=====================================================================================
            'Verification for required controls
            '=====================================================================================
            '--   1
            If Me.txtPercentageOfVendorsToInclude.Text = String.Empty Then
                ' An empty box gives a mandatory rule whose message is resource 10032 with
                ' {Control Label} replaced by the label's text; the text box Tag is passed with
                ' the rule.
                vRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Mandatory, _
                            oResM.GetString(10032D).Replace("{Control Label}", Me.lblPercentageOfVendorsToInclude.Text), _
                            "", _
                            CStr(Me.txtPercentageOfVendorsToInclude.Tag))


            ElseIf Me.txtPercentageOfVendorsToInclude.Text <> String.Empty And (Val(Me.txtPercentageOfVendorsToInclude.Text) > 100 Or Val(Me.txtPercentageOfVendorsToInclude.Text) < 1) Then
                ' Non-empty text is checked with Val: "150" gives 150 and "0" gives 0, both
                ' outside 1 to 100 and so rejected with resource 10530, while "100" and "1" pass.
                vRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Mandatory, _
                           oResM.GetString(10530D), _
                           "", _
                           CStr(Me.txtPercentageOfVendorsToInclude.Tag))


            End If

        Catch ex As Exception
            ' An error during the checks becomes a rule itself, so it reaches the user through the
            ' same verification exception.
            vRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Mandatory, _
                        ex.Message, _
                        "", _
                        "")
        Finally

            oResM = Nothing
            '--   Raise verification exception if there are rule violations
            If vRules.Count > 0 Then
                ' Raised from Finally, so rules from both the checks and the Catch end here;
                ' btnOK_Click catches this exception, which skips report generation and leaves
                ' DialogResult unset.
                Throw New DRALENIA.BPDS.FormVerificationException(vRules)
            End If

            vRules = Nothing
        End Try

    End Sub


    '**************************************************************************
    'Procedure:    GenerateOutstandingApplicationReport
    '
    'Purpose:      This procedure will generate an Outstanding Application Report
    '
    'Parameters:   
    '
    'Calls:        ServiceInstance.VendorServices()
    '                   .GetOutstandingApplicaitonListItems( )
    '              ReportManager.SendReportToPrinter( )
    '              ReportManager.SendReportToFile( )
    '              ReportManager.SendReportToViewer( )
    '
    '
    'Events:       None
    '
    'Notes:        None
    '
    'Created:
    '
    'Modification History:
    '
    '**************************************************************************
    Private Sub GenerateOutstandingApplicationReport()

        'Declare variables
        Dim vendorOutstandingApplicationList As New OutstandingApplicationListItems
        Dim xlt As New DRALENIA.BPDS.DataAccess.Translator
        Dim outstandingApplicationConv As String
        Dim rptEngine As New WIC.Windows.Reporting.ReportEngine
        Dim paramSettings As New WIC.Windows.Reporting.PrintSettings
        Dim oResM As New WIC.Common.ResourceManager
        Dim parameters As New WIC.Reporting.ReportParameter
        Dim arParameters() As WIC.Reporting.ReportParameter

        Try
            'Get all necessary business objects     
            outstandingApplicationConv = ServiceInstance.VendorServices.GetOutstandingApplicaitonListItems
            ' Fills the outstanding application list from the service's XML reply, which is
            ' requested with no arguments.
            xlt.fromXML(outstandingApplicationConv, vendorOutstandingApplicationList)

            ' An empty result shows the same message, resource 10204, as the routine monitoring
            ' report.
            If Not vendorOutstandingApplicationList Is Nothing And vendorOutstandingApplicationList.Count > 0 Then

                ' Only one slot is needed here, because this report takes just the heading
                ' parameter.
                arParameters = Array.CreateInstance(parameters.GetType, 1)
                '
                arParameters(0) = New WIC.Reporting.ReportParameter
                arParameters(0).Name = "RPTHEADING"
                ' Fixed heading text rather than the cached business rule heading used above.
                arParameters(0).Value = "State Department of Health"

                ' Same three-way destination choice as the routine monitoring report, but the
                ' printer and viewer use portrait orientation.
                If Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Printer Then
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New OutstandingApplicationsReportDefinition(vendorOutstandingApplicationList, arParameters), _
                                                                WIC.Shared.Settings.PrinterType.Default, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)
                ElseIf Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.File Then

                    WIC.Windows.Reporting.ReportManager.SendReportToFile(New OutstandingApplicationsReportDefinition(vendorOutstandingApplicationList, arParameters), _
                                                             WIC.Reporting.OutputFileFormat.PDF, Nothing)
                ElseIf Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Viewer Then
                    WIC.Windows.Reporting.ReportManager.SendReportToViewer(New OutstandingApplicationsReportDefinition(vendorOutstandingApplicationList, arParameters), _
                                                               WIC.Shared.Settings.PrinterType.Default, 1, WIC.Reporting.PaperOrientation.Portrait, False)
                End If
            Else
                MsgBox(oResM.GetString(10204D), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            'Throw Error message
            Throw ex
        Finally

            rptEngine = Nothing
            paramSettings = Nothing
            parameters = Nothing
            vendorOutstandingApplicationList = Nothing

        End Try

    End Sub

    '********************************************************************************
    ' Procedure:    StaffMember
    '
    ' Purpose:      Load the staff member name of the current user
    '
    ' Parameters:   None
    '
    ' Calls:        ServiceInstance.SystemServices().GetUserProfile
    '               
    '
    ' Events:       None
    '
    ' Notes:        The name is printed on the report
    '
    ' Created: 03/10/2008
    '
    ' Modification History:
    '
    '********************************************************************************

    Private Sub StaffMember()
        'Declare variables
        Dim authenticationManager As New AuthenticationManager
        Dim profileConv As String
        Dim previousUser As UserProfile = New UserProfile
        Dim xlt As New DRALENIA.BPDS.DataAccess.Translator

        Try
            ' Requests the profile of the user that AuthenticationManager reports as current and
            ' translates the XML reply into previousUser.
            profileConv = ServiceInstance.SystemServices.GetUserProfile(authenticationManager.CurrentUser.UserId)
            xlt.fromXML(profileConv, previousUser)

            ' Stored for later use as the UserName parameter of the routine monitoring report.
            Me.mStaffMemberName = previousUser.StaffMember

        Catch ex As Exception
            ' Errors are handled here and not rethrown, so form load continues and the name field
            ' keeps its previous value.
            HandleException(ex, Me.Text)
        Finally
            authenticationManager = Nothing
            previousUser = Nothing
            xlt = Nothing
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' A form shown with ShowDialog closes when DialogResult is set.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try


            ' Must run first: a rule violation throws, so the report call and the OK result below
            ' are skipped.
            Verify()


            GenerateRoutineMonitoringReport()
            ' Reached only when verification passes and report generation returns without an
            ' exception.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Verification and report errors both end here and are shown with the form's title.
            HandleException(ex, Me.Text)
        Finally
            ' Restores the cursor on every outcome, including a failed verification.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '********************************************************************************
    ' Event:      Form Load
    '
    ' Purpose:    Set the help file and load the staff member
    '
    ' Parameters: Sender, Arguments
    '
    ' Calls:      StaffMember
    '
    ' Notes:      None
    '
    ' Created:   03/10/2008
    '
    ' Modification History:
    '           
    '********************************************************************************

    Private Sub frmRoutineMonitoringSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        ' The help file path is relative to the application's base folder, one directory up in a
        ' help folder.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"

        Try
            ' StaffMember handles its own errors, so this Catch sees only errors that escape that
            ' handling.
            StaffMember()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        ' Reset outside the Try, after StaffMember has returned or its error has been handled.
        Me.Cursor = Cursors.Default
    End Sub

#End Region
End Class
