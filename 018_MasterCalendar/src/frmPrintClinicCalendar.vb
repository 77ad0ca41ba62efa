' Lets a user choose a month, a year, a number of months and one or more of an agency's clinics,
' then prints a clinic detail calendar report for each chosen clinic that has data. The caller
' must set AgencyId before the form loads, because loading binds the month list and only that
' agency's clinics, and defaults the year to the current one. OK runs Verify, which throws
' FormVerificationException when any rule is broken, and only then GenerateReport. GenerateReport
' queries the calendar service once for all clinics, then once per clinic, and sends one print job
' per clinic. The two month-count controls are kept in step by their change handlers.
Imports WIC.Common
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Reporting
Imports WIC.Calendar
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.ServiceAgents
Imports WIC.Windows.Reporting

Public Class frmPrintClinicCalendar
	Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' The agency whose clinics are listed and whose calendar data is requested; read by LoadClinic
    ''' at load time and by GenerateReport.
    ''' </summary>
    Private mAgencyId As String
    ''' <summary>
    ''' Rules found by the latest Verify call; cleared when it starts and carried by the exception
    ''' it throws.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mResourceManager As ResourceManager

#Region " Constants "
    Private Const FormTitle As String = "Print Clinic Detail Calendar"
#End Region

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    ''' <summary>
    ''' Joins the trimmed ServiceSiteId of each selected clinic with commas, so ids "A1 " and "B2"
    ''' give "A1,B2". Returns an empty string when the list is empty or nothing is selected; Verify
    ''' rejects that case before GenerateReport splits the result.
    ''' </summary>
    Private Function GetSelectedClinics() As String
        Dim strResult As String = String.Empty
        Try
            Dim i As Integer
            Dim strId As String

            If Me.lstClinic.Items.Count > 0 Then
                For i = 0 To Me.lstClinic.SelectedItems.Count - 1
                    ' Items are ServiceSite objects because LoadClinic binds the list to a
                    ' ServiceSites collection.
                    strId = CType(Me.lstClinic.SelectedItems(i), ServiceSite).ServiceSiteId.Trim
                    If i = 0 Then
                        strResult = strId
                    Else
                        strResult = strResult & "," & strId
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return strResult
    End Function

    ''' <summary>
    ''' Fetches calendar data for whole months and prints it. A combined call for all selected
    ''' clinics only decides whether anything is printed. When it returns rows, each clinic is
    ''' fetched again on its own and printed as a separate job, and clinics with no rows are
    ''' skipped. When it returns no rows, message 10204 is shown instead.
    ''' </summary>
    Private Sub GenerateReport()
        Dim authMgr As AuthenticationManager
        Dim result As String
        Dim dsTempReportData As ClinicDetailCalendarListItems = New ClinicDetailCalendarListItems
        Dim possibleMoreClinics As ArrayList
        Dim numDaysInMonth As Integer
        Dim beginDate As Date
        Dim endDate As Date
        Dim arrCriteria As String()
        Dim criteria As String = String.Empty
        Dim reportName As String

        Dim objTranslator As Translator = New Translator
        Dim objDataSetTranslator As Global.WIC.Common.DataSetTranslator
        Dim dsClinicDetailCalendar As dsClinicDetail
        Dim dsPossibleMore As dsClinicDetail
        Dim i As Integer
        Dim param As New ReportParameter
        Dim rptParams() As ReportParameter
        Dim userName As New WIC.Security.UserProfile
        Dim sb As New System.Text.StringBuilder

        authMgr = New AuthenticationManager
        objDataSetTranslator = New Global.WIC.Common.DataSetTranslator
        dsClinicDetailCalendar = New dsClinicDetail
        possibleMoreClinics = New ArrayList

        Try
            mResourceManager = New ResourceManager
            ' Loads the signed-in user's profile through the system service and translates its XML
            ' into userName; "LastName FirstName" then becomes the parStaffMember report
            ' parameter.
            objTranslator.fromXML(Global.WIC.ServiceAgents.ServiceInstance.SystemServices.GetUserProfile(authMgr.CurrentUser.UserId), CType(userName, BusinessObject))
            sb.Append(userName.LastName)
            sb.Append(" ")
            sb.Append(userName.FirstName)

            ' Builds the first day of the chosen month from the month list's ExternalID value.
            beginDate = New Date(CInt(Me.nudYear.Value), CInt(Me.cboMonth.SelectedValue), 1)
            ' The range ends on the last day of the final month: start month 3 with 3 months gives
            ' the 1st of month 5, and adding 31 - 1 days reaches the 31st.
            endDate = beginDate.AddMonths(Me.umeNumberOfMonths.Value - 1)
            numDaysInMonth = Date.DaysInMonth(Year(endDate), Month(endDate))
            endDate = endDate.AddDays(numDaysInMonth - 1)

            ' Each id is kept separately in possibleMoreClinics for per-clinic printing, while
            ' criteria rebuilds the same comma list for the combined query.
            arrCriteria = Me.GetSelectedClinics.Split(","c)

            If arrCriteria.Length > 0 Then
                For i = 0 To arrCriteria.Length - 1
                        possibleMoreClinics.Add(arrCriteria(i).ToString)
                        If i = 0 Then
                            criteria = arrCriteria(i).ToString
                        Else
                            criteria = criteria & "," & arrCriteria(i).ToString
                        End If
                Next
            End If

            If beginDate = endDate Then
                numDaysInMonth = Date.DaysInMonth(Year(beginDate), Month(beginDate))
            Else
                numDaysInMonth = CInt(DateDiff(DateInterval.Day, beginDate, endDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
            End If

            result = String.Empty

            ' Only the row count of the first table of this combined result is used, as the gate
            ' for the per-clinic loop below.
            result = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetCalendarClinicDetail(Me.AgencyId, criteria, beginDate, endDate)

            objDataSetTranslator.CheckForException(result)

            Dim xmlDs As New System.IO.StringReader(result)

            dsClinicDetailCalendar.ReadXml(xmlDs)

            If Not dsClinicDetailCalendar Is Nothing And dsClinicDetailCalendar.Tables(0).Rows.Count > 0 Then
                'arrange the clinics in the arraylist with the criteria value
                If possibleMoreClinics.Count > 0 Then
                    For i = 0 To possibleMoreClinics.Count - 1
                        ' A fresh dataset for each clinic keeps one clinic's rows out of another
                        ' clinic's report.
                        dsPossibleMore = New dsClinicDetail
                        'get the possible more clinics result
                        result = Global.WIC.ServiceAgents.ServiceInstance.CalendarServices.
                            GetCalendarClinicDetail(Me.AgencyId, possibleMoreClinics(i), beginDate, endDate)
                        objDataSetTranslator.CheckForException(result)
                        Dim xmlDs2 As New System.IO.StringReader(result)
                        dsPossibleMore.ReadXml(xmlDs2)
                        If Not dsPossibleMore Is Nothing And dsPossibleMore.Tables(0).Rows.Count > 0 Then
                            ' Two parameters: the report title and the staff member name built
                            ' above.
                            rptParams = Array.CreateInstance(param.GetType, 2)
                            rptParams(0) = New ReportParameter
                            rptParams(0).Name = "parReportName"
                            rptParams(0).Value = "Clinic Detail Calendar"
                            rptParams(1) = New ReportParameter
                            rptParams(1).Name = "parStaffMember"
                            rptParams(1).Value = sb.ToString
                            reportName = ""

                            ' The report file is looked up in a Reports folder beside the
                            ' application's base directory, reached through the parent path.
                            reportName = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptClinicCalendar.rpt"

                            ReportManager.SendReportToPrinter(dsPossibleMore, rptParams, reportName, WIC.Shared.Settings.PrinterType.Report,
                                                              1, PaperOrientation.Landscape, DuplexSetting.Simplex)

                        End If
                    Next
                End If
            Else
                ' Nothing is printed here, yet btnOk_Click still sets the dialog result to OK once
                ' this method returns.
                MsgBox(mResourceManager.GetString(10204), MsgBoxStyle.Exclamation, Me.Text)
            End If


        Catch ex As Exception
            Throw ex
        Finally
            param = Nothing
            authMgr = Nothing
            userName = Nothing
            dsTempReportData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds the calendar month dictionary list sorted by SortValue, showing Description and using
    ''' ExternalID as the value. GenerateReport converts that value to the month number, and Verify
    ''' pads it to two digits.
    ''' </summary>
    Private Sub LoadMonth()
        Dim charges As DictionaryListItems
        Try
            charges = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.CalendarMonth, False, False)
            charges.Sort("SortValue", SortDirection.Ascending)
            With Me.cboMonth
                ' A new BindingContext gives the combo its own current position, so its selection
                ' is not shared with other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = charges
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' No month is preselected, so Verify reports Month until the user picks one.
                .SelectedIndex = -1
            End With
            Me.cboMonth.Refresh()

        Catch ex As Exception
            Throw ex
        Finally
            charges = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reads service sites from the local reference cache, keeps those whose AgencyId equals the
    ''' form's AgencyId, sorts them by name and binds them to the clinic list.
    ''' </summary>
    Private Sub LoadClinic()
        Dim sSites As ServiceSites = New ServiceSites
        Dim objLocalReferenceData As LocalReferenceData = New LocalReferenceData

        Dim sSite As ServiceSite
        Dim objFilters As Filters
        Dim sbName As System.Text.StringBuilder

        Try
            objLocalReferenceData.GetData(LocalReferenceData.TableEnum.ServiceSite, Mapping.ServiceSiteMapping.GetMappings,
                                          sSites, Nothing, False)
            'search only clinic based on the agency
            objFilters = New Filters
            objFilters.Add(New Filter("AgencyId", OperatorType.Equal, Me.AgencyId), ComparerType.And)
            sSites = CType(sSites.Search(objFilters), ServiceSites)
            objFilters = Nothing
            sSites.Sort("Name", SortDirection.Ascending)

            'to display Name and ServiceSiteId
            If sSites.Count > 0 Then
                ' Name is rewritten to "id - name" for display after sorting, so the order still
                ' follows the original names.
                For Each sSite In sSites
                    sbName = New System.Text.StringBuilder
                    With sbName
                        .Append(sSite.ServiceSiteId)
                        .Append(" - ")
                        .Append(sSite.Name)
                    End With
                    sSite.Name = sbName.ToString
                Next
                sbName = Nothing

                With Me.lstClinic
                    .BindingContext = New BindingContext
                    .DataSource = sSites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                    .SelectedIndex = -1
                End With
            End If

        Catch ex As Exception
            Throw ex
        Finally
            sSites = Nothing
            objLocalReferenceData = Nothing
        End Try
    End Sub

    Private Sub Initialize()

        Try
            'Set Default values
            Me.umeNumberOfMonths.Text = CStr(Me.nudNumberOfMonths.Value)
            Me.LoadMonth()
            Me.LoadClinic()
            Me.nudYear.Text = Date.Today.Year.ToString
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Collects every failed check instead of stopping at the first. An unexpected exception during
    ''' the checks is recorded as a rule too. The Finally block throws FormVerificationException
    ''' whenever any rule exists, so a normal return means every check passed.
    ''' </summary>
    Private Sub Verify()
        Dim resourceManager As New ResourceManager
        Dim targetStartDateTime As String
        Dim targetPreferredEndDate As String
        Try
            mBrokenRules.Clear()

            Me.ClearHalo()

            If Me.cboMonth.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10041).Replace("{Control Label}", "Month"), "", "Month")
            End If

            If Me.nudYear.Value = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10032).Replace("{Control Label}", "Year"), "", "Year")
            End If

            If Me.umeNumberOfMonths.Text = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10032).Replace("{Control Label}", "NumberOfMonths"), "", "NumberOfMonths")
            End If

            If Me.lstClinic.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10041).Replace("{Control Label}", "Clinic"), "", "Clinic")
            End If

            ' Val of empty text is 0, so an empty box adds this rule as well as the one above it.
            If Val(Me.umeNumberOfMonths.Text) < 1 Or Val(Me.umeNumberOfMonths.Text) > 12 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10227), "", "NumberOfMonths")
            End If

            If mBrokenRules.Count = 0 Then
                ' Builds year-month strings; the earliest allowed start is the current month one
                ' year back. If the current month is 3, month 2 of last year gives a smaller
                ' string and is rejected, while month 3 of last year passes. The string comparison
                ' orders correctly while both years have the same digit count, since months are
                ' padded to two digits.
                targetStartDateTime = CStr(Date.Today.Year - 1) & CStr(Date.Today.Month).PadLeft(2, "0"c)
                targetPreferredEndDate = CStr(Me.nudYear.Value) & CStr(Me.cboMonth.SelectedValue).PadLeft(2, "0"c)

                If targetPreferredEndDate < targetStartDateTime Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceManager.GetString(10228).Replace("{Control Label}", "Clinic Details"), "", "Month")
                End If
            End If

        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            resourceManager = Nothing
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    Private Sub frmPrintClinicCalendar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help path is set before the Try, so it applies even if initialization fails. Any
        ' failure in the Try is shown through HandleException rather than propagated.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.MasterCalendar, WIC.Common.HelpIntegration.MainExecutableModeEnum.WindowsClient_Regular)
        Dim resourceManager As New ResourceManager
        Try
            Me.Icon = resourceManager.GetIcon(4055)
            Me.Text = FormTitle
            Me.Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Copies the spinner into the text box, which Verify and GenerateReport read.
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

    ''' <summary>
    ''' Mirrors the handler above in the other direction, so edits in either control keep both
    ''' showing the same month count.
    ''' </summary>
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

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor
        Dim resourceManager As New ResourceManager
        Try
            ' Verify throws on any broken rule, so GenerateReport and the OK result are reached
            ' only with valid input. Errors from either call go to HandleException and leave
            ' DialogResult unset.
            Me.Verify()
            GenerateReport()
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmPrintClinicCalendar_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.mBrokenRules = Nothing
    End Sub

    Private Sub btnCancel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.LostFocus
        ' Sends focus back to the month combo whenever Cancel loses focus.
        Me.cboMonth.Focus()
    End Sub

End Class
