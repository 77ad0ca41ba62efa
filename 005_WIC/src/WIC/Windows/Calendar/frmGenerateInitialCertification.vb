' A dialog that prints, saves or shows a report of missed appointments, filtered by agency,
' clinic, date range, WIC categories and sort order. The caller sets those filters through the
' properties before showing the form. Loading the form sets its caption, icon and help file.
' Pressing OK runs one query through the calendar service agent, builds three report parameters
' and sends the report to the destination picked in ctlReportDestination.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports System.Text
Imports WIC.Calendar
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Reporting
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Shared.Settings
Imports WIC.Utilities
Imports WIC.Windows.Reporting

Namespace WIC.Windows.Calendar

    Public Class frmGenerateInitialCertification

#Region "Declarations"

        Private Const Title As String = "Generate Missed Appointment Follow-up Report"
        ''' <summary>
        ''' Sizes the parameter array, whose indices 0 to 2 are each filled below, so changing this
        ''' count means adding or removing an assignment to match.
        ''' </summary>
        Private Const ReportParameterCount As Integer = 3

        ''' <summary>
        ''' These fields back the public properties and go unchanged into GetMissedAppointments, so
        ''' they must be set before OK is pressed.
        ''' </summary>
        Private mAgencyId As String
        Private mClinicId As String
        Private mStartDate As Date
        Private mEndDate As Date
        Private mIsSortAscending As Boolean
        Private mWicCategories As String

#End Region

#Region "Properties"

        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property

        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal Value As String)
                mClinicId = Value
            End Set
        End Property

        Public Property StartDate() As Date
            Get
                Return mStartDate
            End Get
            Set(ByVal Value As Date)
                mStartDate = Value
            End Set
        End Property

        Public Property EndDate() As Date
            Get
                Return mEndDate
            End Get
            Set(ByVal Value As Date)
                mEndDate = Value
            End Set
        End Property

        Public Property IsSortAscending() As Boolean
            Get
                Return mIsSortAscending
            End Get
            Set(ByVal Value As Boolean)
                mIsSortAscending = Value
            End Set
        End Property

        Public Property WicCategories() As String
            Get
                Return mWicCategories
            End Get
            Set(ByVal Value As String)
                mWicCategories = Value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' Gets the report data, creates report parameters and sends the report to the correct destination
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub GenerateInitialCertificationReport()

            Dim paramBase As New ReportParameter
            Dim paramList As ReportParameter()
            Dim oAuthenticationManager As New AuthenticationManager
            Dim oUserProfile As New UserProfile
            Dim sUserName As New StringBuilder
            Dim items As New AppointmentListItems
            Dim resourceMgr As New ResourceManager
            Try
                ' The printed user name is "FirstName LastName" from the current user's profile,
                ' for example "Ann Lee".
                oUserProfile = ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(oAuthenticationManager.CurrentUser.UserId)
                sUserName.Append(oUserProfile.FirstName).Append(" ").Append(oUserProfile.LastName)

                ' The business rule decides whether the service query should include disposition
                ' data, and its result goes straight into the query.
                Dim showDisposition As Boolean = BusinessRules.DispClassesInMissedAppointmentFollowup()
                items = ServiceAgents.Instance.CalendarServicesAgent.GetMissedAppointments(mAgencyId, mClinicId, mStartDate, mEndDate, mWicCategories, mIsSortAscending, showDisposition)

                Dim filters As New Filters

                ' With no matching appointments, a message replaces the report and nothing is sent
                ' anywhere.
                If items.Count > 0 Then
                    ' Builds a ReportParameter array of ReportParameterCount elements from the
                    ' type of paramBase.
                    paramList = CType(System.Array.CreateInstance(paramBase.GetType, ReportParameterCount), ReportParameter())

                    paramList(0) = New ReportParameter
                    paramList(0).Name = "parReportHeading"
                    paramList(0).Value = BusinessRules.GetReportHeading

                    paramList(1) = New ReportParameter
                    paramList(1).Name = "parReportPeriod"
                    ' Under a culture whose date separator is a slash, 1 March 2024 to 31 March
                    ' 2024 gives "03/01/2024 - 03/31/2024".
                    paramList(1).Value = mStartDate.ToString("MM/dd/yyyy") & " - " & mEndDate.ToString("MM/dd/yyyy")

                    paramList(2) = New ReportParameter
                    paramList(2).Name = "parUserName"
                    paramList(2).Value = sUserName.ToString()


                    ' Only the printer, file and viewer destinations are handled, and any other
                    ' value sends nothing and shows no message.
                    If ctlReportDestination.OutputDestination = OutputDestination.Printer Then
                        ' Prints on a laser printer, in landscape, with no duplex.
                        ReportManager.SendReportToPrinter(New MissedAppointmentsReportDefinition(items, paramList), PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.None)
                    ElseIf ctlReportDestination.OutputDestination = OutputDestination.File Then
                        ReportManager.SendReportToFile(New MissedAppointmentsReportDefinition(items, paramList), OutputFileFormat.PDF, Nothing)
                    ElseIf ctlReportDestination.OutputDestination = OutputDestination.Viewer Then
                        ReportManager.SendReportToViewer(New MissedAppointmentsReportDefinition(items, paramList), PrinterType.Laser, 1, PaperOrientation.Landscape, False)
                    End If
                Else
                    ' Shows an exclamation box with only an OK button and the form caption as its
                    ' title.
                    MsgBox(resourceMgr.GetString(10204D), CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MsgBoxStyle), Me.Text)
                End If
            Catch ex As Exception
                ' Rethrows to btnOK_Click, which reports the error through HandleException.
                Throw ex
            Finally
                paramBase = Nothing
                sUserName = Nothing
                resourceMgr = Nothing
            End Try
        End Sub

#End Region

#Region "Event Handlers"

        Private Sub frmGenerateInitialCertification_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

            Me.Cursor = Cursors.WaitCursor
            ' The help file path is built from the application base directory, one folder up, in a
            ' help subfolder.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

            Dim resourceMgr As New ResourceManager
            Try
                Me.Text = Title
                ' A failure in setting the caption or icon is reported, and the Finally block
                ' still restores the cursor.
                Me.Icon = resourceMgr.GetIcon(4042D)
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

            Me.Cursor = Cursors.WaitCursor
            Try

                GenerateInitialCertificationReport()

                ' Reached whenever the report method returns without an exception, including when
                ' there were no appointments, so the OK result does not mean a report was
                ' produced.
                Me.DialogResult = DialogResult.OK

            Catch ex As Exception
                ' On an error, DialogResult is left unset, so the dialog stays open for another
                ' try.
                HandleException(ex, Me.Text)

            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
            ' Cancel disposes the form directly instead of setting DialogResult.
            Me.Dispose()
        End Sub

#End Region


    End Class

End Namespace
