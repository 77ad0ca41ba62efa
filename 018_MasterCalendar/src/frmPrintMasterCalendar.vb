' Windows dialog that prints a master calendar report for the agency held in AgencyId, starting at
' a chosen month and year and covering a chosen number of months. On load the month combo is bound
' to a cached dictionary list and the year defaults to the current year, while two month-count
' controls copy their text to each other. Pressing OK runs Verify, which collects broken rules
' into the shared mBrokenRules and throws them as one exception, and only then GenerateReport.
' GenerateReport fetches the entries from the calendar service, adds filler days, sorts them and
' sends them to the printer.
Imports Wic.Calendar.BusinessObjects
Imports Wic.ServiceAgents
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Calendar
Imports Wic.Common
Imports Wic.Common.HelpIntegration

Imports WIC.Shared.Security
Imports WIC.Security
Imports System.Text

Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common
Imports System.ComponentModel

Public Class frmPrintMasterCalendar

    ' Private Constants
    Private Const FormTitle As String = "Print Master Calendar"

    ' Private member variables
    Private mAgencyId As String
    ''' <summary>
    ''' Shared between calls of Verify, which clears and refills it on every OK press; the Closing
    ''' handler releases it.
    ''' </summary>
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Used by GenerateReport for its no-data message; Verify and the Load handler declare local
    ''' ResourceManager variables of the same name that hide this field.
    ''' </summary>
    Private mResourceManager As New ResourceManager

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Public Properties"
    ''' <value>Set/Get the AgencyId running against</value>
    ''' <returns>A String value that containes the Agency Id</returns>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

#End Region

#Region "Private Methods"


    ''' <summary>
    ''' generates the master calendar report and sends it to the printer
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GenerateReport()
        Dim objList As New MasterCalendarListItems
        Dim objReportManager As New ReportManager
        Dim objReportParameter As New ReportParameter
        Dim reportParameters() As ReportParameter
        Dim webReply As String
        Dim lastDay As DateTime
        Dim numberOfDays As Integer
        Dim objListItem As MasterCalendarListItem
        Dim i, j As Integer
        Dim existingDateFound, existingMonthFound As Boolean
        Dim objSystem As SystemServices.SystemService
        Dim authenticate As New AuthenticationManager
        Dim objProfile As New UserProfile
        Dim objTranslator As New Translator
        Dim objLastName As StringBuilder = New System.Text.StringBuilder


        Try

            ' The current user's profile is read so the report can show who printed it, formatted
            ' as last name, a space, then first name, and passed as parStaffMember.
            objTranslator.fromXML(ServiceInstance.SystemServices().GetUserProfile(authenticate.CurrentUser.UserId), objProfile)
            objLastName.Append(objProfile.LastName)
            objLastName.Append(" ")
            objLastName.Append(objProfile.FirstName)

            ' SelectedValue is the ExternalID of the chosen month item and is read as the month
            ' number of the first day of the start month.
            Dim month As DateTime = New DateTime(Convert.ToInt32(nudYear.Value), Convert.ToInt32(cboMonth.SelectedValue), 1)
            ' Last day of the final month in the range, e.g. March 2024 with 2 months gives 1 May
            ' minus one day, 30 April; with 0 months it falls before the start date, so the day
            ' loop below runs no times.
            lastDay = month.AddMonths(umeNumberOfMonths.Value).AddDays(-1)
            numberOfDays = DateTime.DaysInMonth(lastDay.Year, lastDay.Month)

            webReply = ServiceInstance.CalendarServices.GetMasterCalendarList(AgencyId, month, lastDay)

            objTranslator.fromXML(webReply, objList)

            If month = lastDay Then
                numberOfDays = DateTime.DaysInMonth(month.Year, month.Month)
            Else
                ' Day span plus one, e.g. 03/01 to 04/30 gives 60 + 1 =
                ' 61 passes of the loop.
                numberOfDays = DateDiff(DateInterval.Day, month, lastDay) + 1
            End If

            existingDateFound = False
            existingMonthFound = False
            ' For each day in the range, every returned entry is scanned to see whether one has
            ' exactly that date and whether any falls in the same month.
            For i = 0 To numberOfDays - 1
                objListItem = New MasterCalendarListItem
                For Each obj As MasterCalendarListItem In objList
                    ' The agency and clinic values are copied from each scanned entry, so a filler
                    ' item ends up with those of the last entry in the list when the scan runs to
                    ' the end.
                    objListItem.AgencyId = obj.AgencyId
                    objListItem.AgencyName = obj.AgencyName
                    objListItem.ClinicId = obj.ClinicId
                    objListItem.ClinicName = obj.ClinicName

                    ' Only the month number is compared here, not the year.
                    If DateAndTime.Month(obj.Date) = DateAndTime.Month(month.AddDays(i)) Then
                        existingMonthFound = True
                    End If

                    If obj.Date = month.AddDays(i) Then
                        existingDateFound = True
                        Exit For
                    End If

                Next
                ' A filler day is added only when the day has no entry but its month has at least
                ' one, so months with no entries at all stay empty. If the service returns
                ' nothing, the list stays empty and message 10204 is shown instead of printing.
                If Not existingDateFound And existingMonthFound Then
                    objListItem.Date = month.AddDays(i)
                    If objListItem.Date <> Nothing Then
                        objList.Add(objListItem)
                    End If
                End If
                ' Both flags are reset so that each day is judged on its own scan.
                existingDateFound = False
                existingMonthFound = False

            Next i

            If objList.Count > 0 Then
                ' Filler items were appended at the end of the list, so sorting by Date puts them
                ' back among the service entries.
                objList.Sort("Date", SortDirection.Ascending)
                ' The report receives two parameters, the report title and the staff member name
                ' built above.
                reportParameters = DirectCast(Array.CreateInstance(objReportParameter.GetType, 2), ReportParameter())
                reportParameters(0) = New ReportParameter
                reportParameters(0).Name = "parReportName"
                reportParameters(0).Value = "Master Calendar List"

                reportParameters(1) = New ReportParameter
                reportParameters(1).Name = "parStaffMember"
                reportParameters(1).Value = objLastName.ToString

                ReportManager.SendReportToPrinter( _
                    New MasterCalendarReportDefinition(objList, reportParameters) _
                    , 3, 1, 1, 1)
            Else
                ' No exception is raised on this path, so btnOk_Click still sets DialogResult to
                ' Yes even though nothing was printed.
                MsgBox(mResourceManager.GetString(10204), _
                MsgBoxStyle.Exclamation, Me.Text)
            End If

            objListItem = Nothing
        Catch ex As Exception
            ' Errors are rethrown to btnOk_Click, which shows them and does not set DialogResult
            ' to Yes.
            Throw
        Finally
            objReportParameter = Nothing
            authenticate = Nothing
            objProfile = Nothing
            objTranslator = Nothing
            objList = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Load drop-down list of months
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadMonth()
        Dim objList As Wic.LocalCache.DictionaryListItems

        Try

            ' The month list comes from the ReservationCreationInterval dictionary category,
            ' sorted by SortValue; GenerateReport converts each item's ExternalID to the month
            ' number.
            objList = Wic.LocalCache.Dictionary.GetList(Wic.LocalCache.Dictionary.DictionaryCategoryEnum.ReservationCreationInterval, False, False)
            objList.Sort("SortValue", SortDirection.Ascending)

            ' Bind months to its dropdown
            With Me.cboMonth
                ' A new BindingContext gives the combo its own currency manager, so its selection
                ' is not tied to other controls bound to the same list.
                .BindingContext = New BindingContext()
                .DataSource = objList
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' No month is preselected, so Verify reports the month as required until the user
                ' picks one.
                .SelectedIndex = -1
            End With

            cboMonth.Refresh()

        Catch ex As Exception
            Throw ex
        Finally
            objList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' loads up the controls on the form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Initialize()
        Try
            LoadMonth()
            nudYear.Text = DateTime.Today.Year.ToString
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Verifies certain controls on the form prior to processing.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Verify()
        Dim year, month As Integer
        Dim mResourceManager As New ResourceManager

        Try

            ' Rules from an earlier OK press are discarded so only the current input is reported.
            mBrokenRules.Clear()
            ClearHalo()

            If Me.cboMonth.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Required, mResourceManager.GetString(10041).Replace("{Control Label}", "Month"), "", "Month")
            End If

            If Me.nudYear.Value = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Required, mResourceManager.GetString(10032).Replace("{Control Label}", "Year"), "", "Year")
            End If

            If Me.umeNumberOfMonths.Text = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Required, mResourceManager.GetString(10032).Replace("{Control Label}", "NumberOfMonths"), "", "NumberOfMonths")
            End If

            ' The month count must lie between 0 and 12 inclusive; Val returns 0 for text that
            ' does not start with a number, so such text passes this check.
            If Val(Me.umeNumberOfMonths.Text) < 0 Or Val(Me.umeNumberOfMonths.Text) > 12 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Required, mResourceManager.GetString(10227), "", "NumberOfMonths")
            End If

            ' For a past year, the start month may be at most 12 months back. Example: today June
            ' 2025 with year 2024 gives 1 year and 6 + 12 = 18; month 5 gives 18 - 5 = 13, which
            ' is over 12 and breaks the rule, while month 6 gives exactly 12 and is allowed.
            If Convert.ToInt32(Me.nudYear.Value) < DateTime.Today.Year Then
                year = Convert.ToInt32(DateTime.Today.Year - Me.nudYear.Value)
                month = (DateTime.Today.Month + (year * 12))
                If (month - Val(Me.cboMonth.SelectedValue)) > 12 Then

                    mBrokenRules.Add(Rule.LevelTypeEnum.Required, mResourceManager.GetString(10228).Replace("{Control Label}", "Master"), "", "Month")
                End If
            End If

        Catch ex As Exception
            ' Any error during checking becomes a rule, so it reaches the caller through the same
            ' verification exception.
            mBrokenRules.Add(Rule.LevelTypeEnum.Required, ex.Message, "", "")

        Finally

            mResourceManager = Nothing

            ' Throwing from Finally means btnOk_Click always gets every collected rule at once and
            ' never reaches GenerateReport when any rule is broken.
            If mBrokenRules.Count > 0 Then
                Throw (New FormVerificationException(mBrokenRules))
            End If
        End Try

    End Sub

#End Region

#Region "Control Events"

    ''' <summary>
    ''' When the form loads we will setup the help, the icon and load up the month list
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmPrintMasterCalendar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The help file path is the application's base directory followed by the path returned for
        ' the admin executable in Windows mode.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & Wic.Common.HelpIntegration.GetHelpPath(Wic.Common.HelpIntegration.MainExecutableEnum.WIC_CAS_Admin, Wic.Common.HelpIntegration.MainExecutableModeEnum.Windows)

        Dim mResourceManager As New ResourceManager

        Try

            ' Change form icon
            Me.Icon = mResourceManager.GetIcon(4055)

            Me.Text = FormTitle

            ' initialize month list
            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            mResourceManager = Nothing
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' sets a new number of months to print in the masked edit
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub nudNumberOfMonths_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudNumberOfMonths.ValueChanged

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try

            ' Keeps the masked edit in step with the spinner, because Verify and GenerateReport
            ' read umeNumberOfMonths, not nudNumberOfMonths.
            umeNumberOfMonths.Text = nudNumberOfMonths.Value.ToString
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' sets a new number of months to be print in the spinner
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub umeNumberOfMonths_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeNumberOfMonths.ValueChanged

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            ' Copies typed text back into the spinner so both controls show the same month count.
            nudNumberOfMonths.Text = umeNumberOfMonths.Text
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' when the OK button is pressed we will verify and report on the master calendar
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try

            ' Verification runs first so that invalid input throws before any service call or
            ' print job. DialogResult is set to Yes only when both calls return without throwing,
            ' which closes the dialog when it is shown modally.
            Verify()

            GenerateReport()

            Me.DialogResult = System.Windows.Forms.DialogResult.Yes

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally

            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clean up objects
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmPrintMasterCalendar_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        mBrokenRules = Nothing
        mResourceManager = Nothing
    End Sub

    ''' <summary>
    ''' sets the focues back to the first control on the form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnCancel_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.LostFocus
        ' When focus leaves the Cancel button it is sent back to the month combo, so tabbing past
        ' the last control returns to the first one.
        cboMonth.Focus()
    End Sub
#End Region

End Class
