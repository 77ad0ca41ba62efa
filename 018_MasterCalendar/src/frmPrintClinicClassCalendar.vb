' A print dialog: the user picks a start month, a year, a number of months and one or more
' clinics, and the form prints a group class calendar for them. On Load, Initialize fills the
' month combo and the clinic list and builds the staff name. The clinic list is filtered by
' AgencyId, so AgencyId must be set before the form is shown. OK runs Verify, which throws if any
' rule is broken, and then GenerateClinicClassReport. That method turns the selections into a date
' range and a clinic id list, fetches the calendar, and sends a landscape report to the default
' printer.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.Calendar
Imports WIC.Common
Imports WIC.Utilities
Imports System.Text
Imports WIC.Windows.Common
Imports WIC.Shared.Security

Public Class frmPrintClinicClassCalendar

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Constants "

    Private Const FormTitle As String = "Print Clinic Group Class Calendar"
    ''' <summary>
    ''' Sizes the parameter array in GenerateClinicClassReport, which fills indexes 0 to 3, so this
    ''' must change along with the parameters added there.
    ''' </summary>
    Private Const ReportParameterCount As Integer = 4

#End Region

#Region "Property Declarations"

    ''' <summary>
    ''' Read by LoadClinic during Load to filter clinics, and passed to the calendar service when
    ''' printing.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return Me.mAgencyId
        End Get
        Set(ByVal Value As String)
            Me.mAgencyId = Value
        End Set
    End Property

#End Region

#Region "Form Declarations"

    Private mAgencyId As String
    ''' <summary>
    ''' Built once in Initialize as last name, a space, then first name, and printed as the
    ''' parStaffName report parameter.
    ''' </summary>
    Private mStaffMemberName As New StringBuilder
    ''' <summary>
    ''' Holds only this agency's clinics, sorted by name; GetSelectedClinics returns an empty string
    ''' while this is Nothing.
    ''' </summary>
    Private mClinicListItems As ServiceSites
    Private mTranslator As New Translator
    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' Cleared at the start of every Verify, so it only ever holds the current check's failures.
    ''' </summary>
    Private mBrokenRules As New Rules

#End Region

#Region "Methods : Private"

    ''' <summary>
    ''' Binds the month dictionary, sorted by SortValue, to the combo with ExternalID as the value,
    ''' so SelectedValue is the number that Verify and GenerateClinicClassReport treat as the month.
    ''' </summary>
    Private Sub LoadMonth()
        Dim monthItems As DictionaryListItems

        Try
            monthItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Months, False, False)
            monthItems.Sort("SortValue", SortDirection.Ascending)

            With Me.cboMonth
                ' A fresh BindingContext gives the combo its own position over the list, separate
                ' from other bindings on the form.
                .BindingContext = New BindingContext
                .DataSource = monthItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' No month starts selected, so the user must choose one before Verify passes.
                .SelectedIndex = -1
            End With

            Me.cboMonth.Refresh()
        Catch ex As Exception
            Throw ex
        Finally
            monthItems = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads every service site from the local cache, keeps those whose AgencyId equals mAgencyId,
    ''' sorts them by Name and lists each as "Id - Name", the format GetSelectedClinics parses.
    ''' </summary>
    Private Sub LoadClinic()
        Dim reference As New LocalReferenceData
        Dim filters As Filters
        Dim item As WIC.Utilities.ServiceSite

        Try
            Me.lstClinics.Items.Clear()

            mClinicListItems = New ServiceSites

            reference.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, _
                Mapping.ServiceSiteMapping.GetMappings, mClinicListItems, Nothing, False)


            filters = New Filters
            filters.Add(New Filter("AgencyId", OperatorType.Equal, Me.mAgencyId), ComparerType.And)
            ' Search returns a new collection, which replaces the unfiltered one, so later code
            ' sees only this agency's sites.
            mClinicListItems = mClinicListItems.Search(filters)

            mClinicListItems.Sort("Name", SortDirection.Ascending)


            If mClinicListItems.Count > 0 Then
                For Each item In mClinicListItems
                    Me.lstClinics.Items.Add(item.ServiceSiteId & " - " & item.Name)
                Next

                Me.lstClinics.SelectedIndex = -1
            End If
        Catch ex As Exception
            Throw ex
        Finally
            reference = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Syncs the month-count text box to the spinner, loads both lists, defaults the year to the
    ''' current year, and reads the current user's profile XML into a UserProfile to get the staff
    ''' name.
    ''' </summary>
    Private Sub Initialize()
        Dim authenticationManager As New WIC.Shared.Security.AuthenticationManager
        Dim staffMember As New WIC.Security.UserProfile
        Dim service As SystemServices.SystemService = New SystemServices.SystemService
        Dim xmlStaffMemberProfile As String

        Try
            Me.umeNumberOfMonths.Text = Me.nudNumberOfMonths.Value

            Call Me.LoadMonth()
            Call Me.LoadClinic()

            Me.nudYear.Text = Date.Today.Year.ToString()

            xmlStaffMemberProfile = WIC.ServiceAgents.ServiceInstance.SystemServices.GetUserProfile(authenticationManager.CurrentUser.UserId)
            Call Me.mTranslator.fromXML(xmlStaffMemberProfile, staffMember)
            Me.mStaffMemberName.Append(staffMember.LastName)
            Me.mStaffMemberName.Append(" ")
            Me.mStaffMemberName.Append(staffMember.FirstName)
        Catch ex As Exception
            Throw ex
        Finally
            authenticationManager = Nothing
            staffMember = Nothing
            service = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Each failed check adds a broken rule rather than stopping, so the user sees every problem at
    ''' once. An exception during the checks is also recorded as a rule. Finally throws
    ''' FormVerificationException when any rule exists, which stops btnOk_Click before the report
    ''' runs.
    ''' </summary>
    Private Sub Verify()
        Dim resourceManager As New ResourceManager

        Try
            Me.mBrokenRules.Clear()

            ClearHalo()

            If Me.cboMonth.SelectedIndex = -1 Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Broken, resourceManager.GetString(10041).Replace("{Control Label}", "Month"), String.Empty, "Month")
            End If

            If Me.nudYear.Value = 0 Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Broken, resourceManager.GetString(10041).Replace("{Control Label}", "Year"), String.Empty, "Year")
            End If

            If Me.umeNumberOfMonths.Text = String.Empty Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Broken, resourceManager.GetString(10032).Replace("{Control Label}", "NumberOfMonths"), String.Empty, "NumberOfMonths")
            End If

            If Me.lstClinics.SelectedIndex = -1 Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Broken, resourceManager.GetString(10041).Replace("{Control Label}", "Clinic"), String.Empty, "Clinic")
            End If

            ' Val reads the leading number of the text, so "13" is flagged, while 0 through 12
            ' pass.
            If Val(Me.umeNumberOfMonths.Text) < 0 Or Val(Me.umeNumberOfMonths.Text) > 12 Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Broken, resourceManager.GetString(10227), String.Empty, "NumberOfMonths")
            End If
            ' Flags a month only when the year is before the current year and the month number is
            ' below the current month. For example, in June, March of last year is flagged, but
            ' November of last year is not.
            If Not Me.cboMonth.SelectedIndex = -1 Then
                If Val(Me.nudYear.Text) < Val(Today.Year) Then
                    If Val(Me.cboMonth.SelectedValue) < Val(Today.Month) Then
                        Me.mBrokenRules.Add(Rule.LevelTypeEnum.Broken, resourceManager.GetString(10228).Replace("{Control Label}", "Clinic Group Class"), String.Empty, "Month")
                    End If
                End If
            End If


        Catch ex As Exception
            Me.mBrokenRules.Add(Rule.LevelTypeEnum.Broken, ex.Message, String.Empty, String.Empty)
        Finally
            resourceManager = Nothing

            'Check for broken rules
            If Me.mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(Me.mBrokenRules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' For each selected entry such as "12 - North", keeps the trimmed text before the first
    ''' hyphen, giving "12". Two selections build ",12,15", and the leading comma is then removed to
    ''' give "12,15". With no selection it returns an empty string.
    ''' </summary>
    Private Function GetSelectedClinics() As String
        Dim lstSiteDelim As String = String.Empty
        Dim index As Integer
        Dim selectedClinic As String
        Dim formattedClinic As String

        Try

            If Not mClinicListItems Is Nothing Then
                For index = 0 To Me.lstClinics.SelectedItems.Count - 1
                    formattedClinic = CStr(Me.lstClinics.SelectedItems(index)).Trim
                    selectedClinic = formattedClinic.Substring(0, formattedClinic.IndexOf("-")).Trim
                    lstSiteDelim = lstSiteDelim & "," & selectedClinic

                Next

                If lstSiteDelim.Length > 0 Then
                    lstSiteDelim = lstSiteDelim.Substring(1, lstSiteDelim.Length - 1)
                End If

            End If

            Return lstSiteDelim

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Builds the date range and clinic ids from the form, asks the calendar service for matching
    ''' classes as XML, and translates that XML into the list. If entries come back, it formats them
    ''' and prints with four named parameters. Otherwise it shows message 10204 and prints nothing.
    ''' </summary>
    Private Sub GenerateClinicClassReport()
        Dim clinicClassCalendar As New GroupClassCalendarListItems
        Dim reportParameter As New WIC.Reporting.ReportParameter
        Dim clinicClassCalendarListItem As New GroupClassCalendarListItem
        Dim xmlClinicClassCalendar As String
        Dim startDate As Date
        Dim endDate As Date
        Dim lstSite As String()
        Dim i As Integer
        Dim printReportParameters() As WIC.Reporting.ReportParameter

        Try
            ' Verify requires a clinic selection, so this split always receives at least one id.
            lstSite = GetSelectedClinics.Split(",")
            ' ExternalID of the month item is the month number, so month 3 with the year gives the
            ' first day of that month.
            startDate = New Date(CInt(nudYear.Text), CInt(cboMonth.SelectedValue), 1)


            ' The end date is the start plus the chosen count, so March 1 with 3 months gives June
            ' 1, and 0 months makes the end equal the start.
            endDate = startDate.AddMonths(umeNumberOfMonths.Text)

            Call mTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices.GetGroupClassCalendarList(Me.AgencyId, startDate, endDate, lstSite), clinicClassCalendar)


            If Not clinicClassCalendar Is Nothing And clinicClassCalendar.Count > 0 Then
                printReportParameters = Array.CreateInstance(reportParameter.GetType, ReportParameterCount)
                printReportParameters(0) = New WIC.Reporting.ReportParameter
                printReportParameters(0).Name = "parReportName"
                printReportParameters(0).Value = "Clinic Group Class Calendar"
                printReportParameters(1) = New WIC.Reporting.ReportParameter
                printReportParameters(1).Name = "parSubTitle"
                ' The subtitle uses the month's display description, not its number, followed by
                ' the year.
                printReportParameters(1).Value = cboMonth.Text & " " & nudYear.Text
                printReportParameters(2) = New WIC.Reporting.ReportParameter
                printReportParameters(2).Name = "parStaffName"
                printReportParameters(2).Value = Me.mStaffMemberName.ToString
                printReportParameters(3) = New WIC.Reporting.ReportParameter
                printReportParameters(3).Name = "parReportHeading"
                printReportParameters(3).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

                ' Each entry's date is rewritten as MM/dd/yyyy text and its time is passed through
                ' ConvertStringToTime before the report is built, changing the fetched items in
                ' place.
                For i = 0 To clinicClassCalendar.Count - 1
                    clinicClassCalendar.Item(i).ClassDate = Format(clinicClassCalendar.Item(i).ClassDate, "MM/dd/yyyy")
                    clinicClassCalendar.Item(i).ClassTime = WIC.Common.Utilities.ConvertStringToTime(clinicClassCalendar.Item(i).ClassTime)
                Next

                WIC.Windows.Reporting.ReportManager.SendReportToPrinter( _
                New GroupClassCalendarReportDefinition(clinicClassCalendar, printReportParameters), _
                WIC.Shared.Settings.PrinterType.Default, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.None)
            Else
                ' Uses the form-level resource manager, which Load creates before anything can
                ' reach this point.
                MsgBox(mResourceManager.GetString(10204), MsgBoxStyle.Exclamation, Me.Text)

            End If
        Catch ex As Exception
            Throw
        Finally
            reportParameter = Nothing
            clinicClassCalendar = Nothing
        End Try
    End Sub

#End Region

#Region "Form Events"
    ''' <summary>
    ''' Creates the resource manager and translator before Initialize, which needs the translator.
    ''' Any failure is reported through HandleException and the form stays open.
    ''' </summary>
    Private Sub frmPrintClinicClassCalendar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.C4YWIC32, WIC.Common.HelpIntegration.MainExecutableModeEnum.Win32)
        Try
            Me.mResourceManager = New ResourceManager
            Me.Icon = Me.mResourceManager.GetIcon(4055)
            Me.Text = FormTitle
            Me.mTranslator = New Translator
            Me.Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' This handler and umeNumberOfMonths_ValueChanged copy their value to each other, so the
    ''' spinner and the text box always show the same month count.
    ''' </summary>
    Private Sub nudNumberOfMonths_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudNumberOfMonths.ValueChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.umeNumberOfMonths.Text = Me.nudNumberOfMonths.Value.ToString
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub umeNumberOfMonths_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeNumberOfMonths.ValueChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.nudNumberOfMonths.Text = Me.umeNumberOfMonths.Text
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Verify's exception skips report generation and goes to HandleException, leaving DialogResult
    ''' unset so the dialog stays open.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.Verify()
            ' Runs only when Verify did not throw. The method handles the no-data case and
            ' rethrows its errors, so OK is set only when it completes.
            Me.GenerateClinicClassReport()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Drops the form-level helpers when the form closes.
    ''' </summary>
    Private Sub frmPrintClinicClassCalendar_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.mTranslator = Nothing
        Me.mResourceManager = Nothing
        Me.mBrokenRules = Nothing
    End Sub

    ''' <summary>
    ''' Moving focus off Cancel sends it back to the month combo, so tabbing past the last button
    ''' returns to the first input.
    ''' </summary>
    Private Sub btnCancel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.LostFocus
        Me.cboMonth.Focus()
    End Sub
#End Region
End Class
