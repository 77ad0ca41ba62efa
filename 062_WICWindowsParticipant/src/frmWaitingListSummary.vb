' Builds the waiting list summary report and sends it to the printer, a PDF file or the persistent
' viewer, whichever the destination control names. The constructor looks up the current staff
' member's name and loads their user profile before the designer components are created, so the
' profile is ready when OK is pressed. Load sets the title and icon and defaults the destination
' to the viewer. OK runs the report routine and then sets the dialog result. Each handler passes
' its exceptions to HandleException with the window title.
Imports WIC.FoodInstruments.UI

Public Class frmWaitingListSummary

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        ' The user ID is the identity name of the current staff member, read as an IPrincipal. No
        ' Try surrounds these calls, so an exception here propagates out of the constructor.
        mUserID = CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember(), System.Security.Principal.IPrincipal).Identity.Name
        UserProfile = ServiceAgents.Instance.SecurityServicesAgent().GetUserProfile(mUserID)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Write to Event Log when error occurs "

    ' Set the HelpProvider property on the Form.
    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            ' The help keyword is registered against the form itself, so F1 anywhere on the form
            ' uses it.
            Me.HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    ' Seth HelpNameSpace property for the f1 help file 
    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' Value is appended directly to the application base directory, so it must be a path
            ' relative to that directory.
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & Value
        End Set
    End Property
#End Region

#Region "Specific Event Handlers"
    Private mOutputDestination As WIC.Reporting.OutputDestination
    Private mUserID As String
    Private UserProfile As WIC.Security.UserProfile
    Private Const WindowTitle As String = "Generate Waiting List Summary Report"
    ''' <summary>
    ''' Sizes the parameter array in GenerateWaitingListSummaryReport, whose indexes 0 to 3 are all
    ''' filled. Adding a parameter requires raising this count.
    ''' </summary>
    Private Const ReportParameterCount As Integer = 4

    Private Sub frmWaitingListSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim oResourceManager As New WIC.Common.ResourceManager
        Try
            Me.Text = WindowTitle
            ' The icon is fetched from the resource manager by its numeric resource ID.
            Me.Icon = oResourceManager.GetIcon(4042D)

            ' Set the Output Destination to Persistent Viewer.
            ctlReportDestination.OutputDestination() = WIC.Reporting.OutputDestination.PersistentViewer
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            oResourceManager = Nothing
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim rm As New WIC.Common.ResourceManager

        ' GenerateWaitingListSummaryReport catches its own exceptions and shows its own empty-list
        ' message, so the dialog result is set to OK after it returns in every case.
        Try
            ' Generate the Waiting List Summary report   
            GenerateWaitingListSummaryReport()

            ' Close the Dialog Box   
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Fetches the waiting priorities from the participant service. If the list is Nothing or
    ''' empty, a warning message is shown instead of a report.
    ''' </summary>
    Private Sub GenerateWaitingListSummaryReport()
        Me.Cursor = Cursors.WaitCursor

        Dim oManager As WIC.Windows.Reporting.ReportManager = New WIC.Windows.Reporting.ReportManager
        Dim oReportEngine As WIC.Windows.Reporting.ReportEngine = New WIC.Windows.Reporting.ReportEngine
        Dim oPrintSettings As WIC.Windows.Reporting.PrintSettings = New WIC.Windows.Reporting.PrintSettings
        Dim vParameters As New WIC.Reporting.ReportParameter
        Dim vWaitingListSummary As WIC.Participant.WaitingPriorityListItems

        Dim rm As New WIC.Common.ResourceManager

        Try
            ' Get the Waiting List Summary report   
            vWaitingListSummary = ServiceAgents.Instance.ParticipantServicesAgent().GetWaitingPriorities()

            'Check for zero items in the waiting list queued list
            If Not (vWaitingListSummary Is Nothing) AndAlso vWaitingListSummary.Count > 0 Then

                ' Setup the Parameters for the report  
                Dim parameters(ReportParameterCount - 1) As WIC.Reporting.ReportParameter

                parameters(0) = New WIC.Reporting.ReportParameter
                parameters(0).Name = "parReportName"
                parameters(0).Value = "Waiting List Summary Report"

                parameters(1) = New WIC.Reporting.ReportParameter
                parameters(1).Name = "parStaffMember"
                parameters(1).Value = UserProfile.StaffMember

                parameters(2) = New WIC.Reporting.ReportParameter
                parameters(2).Name = "parReportHeading"
                parameters(2).Value = LocalCache.BusinessRules.GetReportHeading()
                parameters(3) = New WIC.Reporting.ReportParameter
                parameters(3).Name = "parReportNumber"
                ' The report number depends on the application mode. In any mode other than
                ' caseload or outreach, parameters(3).Value is left unset.
                If (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.CASELOAD_MODE) Then
                    parameters(3).Value = "CAS004"
                ElseIf (WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.OUTREACH_MODE) Then
                    parameters(3).Value = "OPR023"
                End If


                ' The destination is tested as printer, then PDF file, then persistent viewer. If
                ' it matches none of these, no report is produced. Each branch builds its own
                ' report definition from the same list and parameters.
                If (Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Printer) Then
                    ' Sends one copy to the default printer, portrait and single-sided.
                    WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New WaitingListSummaryReportDefinition(vWaitingListSummary, parameters), WIC.Shared.Settings.PrinterType.DEFAULT_PRINTER, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)

                ElseIf (Me.ctlReportDestination.OutputDestination = CType(WIC.Reporting.OutputDestination.PdfFile, WIC.Reporting.OutputDestination)) Then
                    ' Passes Nothing as the third argument to the PDF file output.
                    WIC.Windows.Reporting.ReportManager.SendReportToFile(New WaitingListSummaryReportDefinition(vWaitingListSummary, parameters), WIC.Reporting.OutputFileFormat.PortableDocumentFileFormat, Nothing)

                ElseIf (Me.ctlReportDestination.OutputDestination = CType(WIC.Reporting.OutputDestination.PersistentViewer, WIC.Reporting.OutputDestination)) Then
                    WIC.Windows.Reporting.ReportManager.SendReportToViewer(New WaitingListSummaryReportDefinition(vWaitingListSummary, parameters), WIC.Shared.Settings.PrinterType.DEFAULT_PRINTER, 1, WIC.Reporting.PaperOrientation.Portrait, False)

                End If

            Else
                'No waiting list items were merged.  Show message
                MsgBox(rm.GetString(10204D), MsgBoxStyle.Exclamation, Me.Text)
            End If


        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            oReportEngine = Nothing
            oManager = Nothing
            vParameters = Nothing
            oPrintSettings = Nothing
            rm = Nothing

            ' The cursor is reset in Finally, so it is restored whether the report succeeds or
            ' throws.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Joins the first and last name from the system services profile of the authenticated user,
    ''' with one space between them. Two empty names therefore give a single space.
    ''' </summary>
    Private Function GetName() As String
        Dim builder As New System.Text.StringBuilder
        Dim sa As New WIC.Shared.Security.AuthenticationManager
        Dim profile As New WIC.Security.UserProfile
        Dim name As String = String.Empty

        Try
            profile = ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(sa.CurrentUser.UserId)

            builder.Append(profile.FirstName)
            builder.Append(" ")
            builder.Append(profile.LastName)
            profile = Nothing
            name = builder.ToString

        Catch exp As Exception
            HandleException(exp, Me.Text)

        Finally
            sa = Nothing
            profile = Nothing
            ' Assigning the return value in Finally means the function returns an empty string
            ' when the lookup throws.
            GetName = name
        End Try

    End Function
#End Region

End Class
