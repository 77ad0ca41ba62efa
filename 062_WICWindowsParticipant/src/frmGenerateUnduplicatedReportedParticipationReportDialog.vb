' Collects a reporting month, a scope (state, grantee, agency or clinics) and an output
' destination, then fetches unduplicated reported participation data from the participant service
' and renders it. The grantee, agency and clinic lists form a cascade: a grantee choice narrows
' the agencies through the grantee-clinic mapping, and an agency choice fills the clinic list when
' the Clinic option is checked. Load reads the process-control month-end date, which sets the
' default year and month and caps the month Verify will accept. OK runs Verify and then
' GenerateReport, which reads the selection through the ReportBy, CYM, GranteeID, AgencyID and
' ClinicIDs properties.
Imports DRALENIA
Imports WIC.Common
Imports WIC.Shared
Imports WIC.Shared.Settings
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Windows.Common
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports System.IO

Public Class frmGenerateUnduplicatedReportedParticipationReportDialog
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    ''' <summary>
    ''' Validation and no-data messages are looked up by numeric key through this manager.
    ''' </summary>
    Dim mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager()

    Private miSelectedMonth As Integer = 0
    Private miSelectedYear As Integer = 0
    Private mReportType As CentralAdminReportTypeEnum
    ''' <summary>
    ''' Read once when the form is constructed; Load uses it to show or hide the grantee controls,
    ''' while Verify queries the same rule again at validation time.
    ''' </summary>
    Private mbIncludeGrantees As Boolean = BusinessRules.GetIncludeGranteesEnabled
    ''' <summary>
    ''' Filled from the process-control service during Load and passed to the report as
    ''' parPCMonthEndDate.
    ''' </summary>
    Private mProcessControlCurrentMonthEndDate As Date = Nothing
    ''' <summary>
    ''' Month and year of the process-control month-end date; Verify rejects any reporting month
    ''' after this pair.
    ''' </summary>
    Private mProcessControlCurrMonth As Integer = 0
    Private mProcessControlCurrYear As Integer = 0

#Region "Variables"
    ''' <summary>
    ''' Captured from the destination control at the start of GenerateReport and used to choose
    ''' printer, file, viewer or Excel output.
    ''' </summary>
    Private mOutputDestination As OutputDestination
#End Region

    Public Enum ReportByEnum
        All
        State
        Grantee
        Agency
        Clinic
    End Enum

    ''' <summary>
    ''' Maps the checked option button to the scope sent to the data service; when none of the
    ''' handled options is checked it falls back to Clinic, and All is never returned here.
    ''' </summary>
    Public ReadOnly Property ReportBy() As ReportByEnum
        Get
            If optClinic.Checked = True Then
                Return ReportByEnum.Clinic
            ElseIf optAgency.Checked = True Then
                Return ReportByEnum.Agency
            ElseIf optState.Checked = True Then
                Return ReportByEnum.State
            ElseIf optGrantee.Checked = True Then
                Return ReportByEnum.Grantee
            Else
                Return ReportByEnum.Clinic
            End If
        End Get
    End Property

    ''' <summary>
    ''' Set only by Load; before Load runs it holds the default Date value.
    ''' </summary>
    Public ReadOnly Property ProcessControlCurrentMonthEndDate() As Date

        Get
            Return mProcessControlCurrentMonthEndDate
        End Get

    End Property

    ''' <summary>
    ''' Gets the Agency ID selected in the form
    ''' </summary>
    Public ReadOnly Property AgencyID() As String
        Get
            ' Empty when no agency is chosen, so the State and Grantee scopes, whose handlers
            ' clear the agency box, send an empty agency ID.
            If Me.cboAgency.SelectedItem Is Nothing Then
                Return String.Empty
            Else
                Return CType(Me.cboAgency.SelectedValue, String)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Gets the GranteeID selected in the form
    ''' </summary>
    Public ReadOnly Property GranteeID() As String
        Get
            ' Index 0 is the blank row LoadGrantee inserts, so choosing it counts as no grantee
            ' and yields an empty string, the same as having nothing selected.
            If cboGrantee.SelectedItem Is Nothing OrElse cboGrantee.SelectedIndex = 0 Then
                Return String.Empty
            Else
                ' Reads the GranteeID column of the selected bound row late-bound, so it returns
                ' that column's value for the real grantee rows.
                Return cboGrantee.SelectedItem.row("GranteeID")
            End If
        End Get
    End Property

    ''' <summary>
    ''' Gets the Clinic ID's selected in the form
    ''' </summary>
    Public ReadOnly Property ClinicIDs() As String
        Get
            ' A comma-and-space separated list of the ServiceSiteID values of every selected
            ' clinic; empty when none are selected.
            Return GetSelectedClinicIDs()
        End Get
    End Property

    Public ReadOnly Property CYM() As String
        Get
            ' Builds a six-character year-month key, zero-padding single-digit months: year 2023
            ' with month value 3 gives "202303", and with 11 gives "202311".
            If cboMonth.SelectedValue > 9 Then
                Return nudYear.Value.ToString() & cboMonth.SelectedValue
            Else
                Return nudYear.Value.ToString() & "0" & cboMonth.SelectedValue
            End If
        End Get
    End Property

    Public Property ReportType() As CentralAdminReportTypeEnum
        Get
            Return mReportType
        End Get
        Set(ByVal Value As CentralAdminReportTypeEnum)
            mReportType = Value
        End Set
    End Property

    ''' <summary>
    ''' populate the month dropdown box
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadMonth()
        Dim o As DictionaryListItems
        Try
            ' Months come from the shared dictionary and are sorted by SortValue, so each month's
            ' position in the list follows that order; GenerateReport relies on that position when
            ' it derives parReportingMonth.
            o = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Months)
            o.Sort("SortValue")

            With Me.cboMonth
                ' A fresh BindingContext keeps this combo's current position independent of any
                ' other control bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = o
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Starts with no month chosen; Load later selects the process-control month.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            o = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' populate the Grantee dropdown box
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadGrantee()
        ' The handler is detached while the data source is replaced, because binding and resetting
        ' the index would otherwise fire it and start loading agencies midway; the Finally block
        ' reattaches it even when loading fails.
        RemoveHandler cboGrantee.SelectedIndexChanged, AddressOf Me.cboGrantee_SelectedIndexChanged
        Dim grantee As New WIC.Utilities.Grantee(New WIC.Utilities.dsGrantee)

        Try

            Dim strGranteeXml As String = ServiceAgents.ServiceInstance.SystemServices.GetGrantee()

            Dim translator As New WIC.Common.DataSetTranslator
            translator.CheckForException(strGranteeXml)

            Dim txtReader As New StringReader(strGranteeXml)

            'fill the Grantee data set
            grantee.DataSet = New WIC.Utilities.dsGrantee

            grantee.DataSet.ReadXml(txtReader)


            ' With no grantee rows the combo is left unbound and empty.
            If grantee.DataSet.Tables(0).Rows.Count > 0 Then
                '' add a blank grantee to the top of the list

                cboGrantee.BindingContext = New BindingContext
                Dim tblGrantee As New DataTable
                Dim r As DataRow

                tblGrantee = grantee.DataSet.Tables(0)

                ' The placeholder row fills the eight columns by position with zeros, empty
                ' strings and the current time, and is inserted at position 0 so it shows first as
                ' a blank entry.
                r = tblGrantee.NewRow()
                r(0) = 0
                r(1) = ""
                r(2) = 0
                r(3) = System.DateTime.Now
                r(4) = 0
                r(5) = System.DateTime.Now
                r(6) = 1
                r(7) = ""
                tblGrantee.Rows.InsertAt(r, 0)
                Me.cboGrantee.DataSource = tblGrantee
                Me.cboGrantee.DisplayMember = "NAME"
                Me.cboGrantee.ValueMember = "GranteeID"
                ' No grantee is selected after binding; Load then selects index 0, the blank row,
                ' once the handler is back.
                Me.cboGrantee.SelectedIndex = -1

            End If

        Catch ex As Exception
            ' Failures are shown to the user and swallowed, so Load continues with an empty
            ' grantee list.
            HandleException(ex, Me.Text)
        Finally
            AddHandler cboGrantee.SelectedIndexChanged, AddressOf Me.cboGrantee_SelectedIndexChanged
            grantee = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Loads the granteeClinic database table fields - GranteeID, AgencyID, ServiceSiteID
    ''' It is used to associate grantee and agency (order of the comboboxes)
    ''' and to associate agencies and clinics (list of clinics, based on the agency selection) 
    ''' </summary>
    ''' <remarks></remarks>
    Private Function LoadGranteeClinics() As WIC.Utilities.GranteeClinics

        Dim translator As DRALENIA.BPDS.DataAccess.Translator
        Try
            Dim GranteeClinics As New WIC.Utilities.GranteeClinics
            Dim strGranteeClinicsXml As String = String.Empty
            ' The full grantee-clinic mapping is fetched from the service on every call, so each
            ' grantee change makes a service round trip.
            strGranteeClinicsXml = ServiceAgents.ServiceInstance.SystemServices.GetAllGranteeClinics()

            translator = New DRALENIA.BPDS.DataAccess.Translator
            translator.fromXML(strGranteeClinicsXml, GranteeClinics)
            Return GranteeClinics

        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
        End Try

    End Function

    ''' <summary>
    ''' populate the Agency dropdown box based upon the selected Grantee
    ''' </summary>
    ''' <param name="GranteeID">Id of set grantee</param>
    ''' <remarks></remarks>
    Private Sub LoadAgency(ByVal GranteeID As Integer)

        ' Get the agency ID list associated with the grantee selected

        Dim select_Grantee As List(Of Integer) = New List(Of Integer)

        Dim GranteeClinics As WIC.Utilities.GranteeClinics = LoadGranteeClinics()
        ' Collects the AgencyID of every mapping row for this grantee; an agency linked through
        ' several clinics is added more than once, which is harmless because the list is only used
        ' for Contains checks.
        For Each gc As WIC.Utilities.GranteeClinic In GranteeClinics

            If gc.GranteeID = GranteeID Then
                select_Grantee.Add(gc.AgencyID) 'list of agencies associated with selected grantee
            End If

        Next

        Dim a As New WIC.Utilities.Agencies
        RemoveHandler cboAgency.SelectedIndexChanged, AddressOf Me.cboAgency_SelectedIndexChanged

        Try
            Dim localRefData As New LocalReferenceData
            Dim agencies As New WIC.Utilities.Agencies
            Dim filters As New BPDS.DataAccess.Filters

            ' Only agencies whose HIDDENAGENCY flag equals N are read from the local reference
            ' cache.
            filters.Add(New BPDS.DataAccess.Filter("HIDDENAGENCY", BPDS.DataAccess.OperatorType.Equals, "N"), BPDS.DataAccess.ComparerType.And)

            localRefData.GetData(LocalReferenceData.TableEnum.Agency, Utilities.Mapping.AgencyMapping.GetMappings(), agencies, filters)

            a = agencies

            ' remove from cbo/list all agencies not in the agency list associated with selected grantee
            For i As Integer = a.Count - 1 To 0 Step -1

                ' The loop runs backwards so RemoveAt never shifts an item that has not been
                ' checked yet; for example, removing index 3 of 5 leaves indices 0 to 2 unchanged
                ' for the remaining passes.
                If Not select_Grantee.Contains(a.Item(i).AgencyId) Then

                    a.RemoveAt(i)

                End If
            Next

            localRefData = Nothing
            filters = Nothing

            ' When the grantee has no visible agencies, the combo is unbound and emptied so
            ' agencies of a previously chosen grantee are not left behind.
            If a.Count > 0 Then
                a.Sort("Name", BPDS.DataAccess.SortDirection.Ascending)

                Me.cboAgency.BindingContext = New BindingContext
                Me.cboAgency.DataSource = a
                Me.cboAgency.DisplayMember = "Name"
                Me.cboAgency.ValueMember = "AgencyId"
            Else
                Me.cboAgency.DataSource = Nothing
                Me.cboAgency.Items.Clear()
            End If

            ' Clearing the selection while the handler is detached leaves the clinic list alone;
            ' the callers empty it before calling.
            Me.cboAgency.SelectedIndex = -1

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            AddHandler cboAgency.SelectedIndexChanged, AddressOf Me.cboAgency_SelectedIndexChanged
            a = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' populate the Agency dropdown box
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadAgency()

        Dim a As New WIC.Utilities.Agencies
        RemoveHandler cboAgency.SelectedIndexChanged, AddressOf Me.cboAgency_SelectedIndexChanged
        Try

            Dim localRefData As New LocalReferenceData
            Dim agencies As New WIC.Utilities.Agencies
            Dim filters As New BPDS.DataAccess.Filters

            filters.Add(New BPDS.DataAccess.Filter("HIDDENAGENCY", BPDS.DataAccess.OperatorType.Equals, "N"), BPDS.DataAccess.ComparerType.And)

            localRefData.GetData(LocalReferenceData.TableEnum.Agency, Utilities.Mapping.AgencyMapping.GetMappings(), agencies, filters)

            a = agencies

            localRefData = Nothing
            filters = Nothing

            ' Unlike the grantee overload, an empty result leaves whatever the combo was bound to
            ' before.
            If a.Count > 0 Then
                a.Sort("Name", BPDS.DataAccess.SortDirection.Ascending)

                With Me.cboAgency
                    .BindingContext = New BindingContext
                    .DataSource = a
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                End With

                cboAgency.SelectedIndex = -1
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            AddHandler cboAgency.SelectedIndexChanged, AddressOf Me.cboAgency_SelectedIndexChanged
            a = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Collects every broken rule instead of stopping at the first, then throws one
    ''' FormVerificationException from the Finally block; the method returns normally only when all
    ''' checks pass, so callers treat that exception as the failure signal.
    ''' </summary>
    Private Sub Verify()
        Dim o As New BPDS.Rules
        Dim bError As Boolean = False
        Dim sText As String

        ClearHalo()

        sText = "Month and Year entered must"

        Try

            ' month
            If cboMonth.SelectedIndex = -1 Then
                ' Each missing-field rule uses the same resource message with {Control Label}
                ' replaced by the field's label, and the control's Tag is passed along with the
                ' rule.
                o.Add(New BPDS.Rule(BPDS.Rule.LevelTypeEnum.BrokenRule, mResourceManager.GetString(CType(10041, Long)).Replace("{Control Label}", Me.lblMonth.Text), "", Me.cboMonth.Tag))
            End If

            'Year
            If nudYear.Text.Trim = String.Empty Then
                o.Add(New BPDS.Rule(BPDS.Rule.LevelTypeEnum.BrokenRule, mResourceManager.GetString(CType(10041, Long)).Replace("{Control Label}", Me.lblYear.Text), "", Me.nudYear.Tag))
            End If

            ' A clinic scope needs at least one clinic selected in the list.
            If optClinic.Checked = True And lstClinic.SelectedIndex = -1 Then
                o.Add(New BPDS.Rule(BPDS.Rule.LevelTypeEnum.BrokenRule, mResourceManager.GetString(CType(10041, Long)).Replace("{Control Label}", "Clinic"), "", Me.lstClinic.Tag))
            End If


            ' Clinic and Agency scopes both need an agency.
            If (optClinic.Checked = True Or optAgency.Checked = True) AndAlso cboAgency.SelectedIndex = -1 Then
                o.Add(New BPDS.Rule(BPDS.Rule.LevelTypeEnum.BrokenRule, mResourceManager.GetString(CType(10041, Long)).Replace("{Control Label}", "Agency"), "", Me.cboAgency.Tag))
            End If

            ' A grantee becomes required only when grantees are in use; because index 0 is the
            ' blank row, selecting it passes this check.
            If WIC.LocalCache.BusinessRules.GetIncludeGranteesEnabled() = True Then
                If (optClinic.Checked = True OrElse optAgency.Checked = True OrElse optGrantee.Checked = True) Then
                    If cboGrantee.SelectedIndex = -1 Then
                        o.Add(New BPDS.Rule(BPDS.Rule.LevelTypeEnum.BrokenRule, mResourceManager.GetString(CType(10041, Long)).Replace("{Control Label}", "Grantee"), "", Me.cboGrantee.Tag))
                    End If
                End If
            End If

            ' Do not allow a month later than the current Process Control month.
            If ((nudYear.Text.Trim <> "") AndAlso (cboMonth.SelectedIndex <> -1)) Then
                ' With a process-control month of June 2024: year 2025 fails, June 2024 passes,
                ' July 2024 fails, and December 2023 passes because months are compared only when
                ' the years are equal.
                If ((nudYear.Value > CType(mProcessControlCurrYear, Decimal)) _
                    Or ((nudYear.Value = CType(mProcessControlCurrYear, Decimal)) _
                    And (cboMonth.SelectedValue > (mProcessControlCurrMonth)))) Then
                    o.Add(New BPDS.Rule(BPDS.Rule.LevelTypeEnum.BrokenRule, mResourceManager.GetString(CType(5123, Long)), "", Me.nudYear.Tag))
                End If
            End If

        Catch ex As Exception
            ' An unexpected error during the checks is itself recorded as a broken rule, so it
            ' reaches the user through the same verification exception.
            o.Add(BPDS.Rule.LevelTypeEnum.BrokenRule, ex.Message)
        Finally
            If o.Count > 0 Then
                Throw New BPDS.FormVerificationException(o)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Appends each selected item's ServiceSiteID followed by ", ", then drops the final two
    ''' characters: IDs 12 and 15 give "12, 15". With nothing selected the string stays empty and is
    ''' returned as is.
    ''' </summary>
    Private Function GetSelectedClinicIDs() As String
        Dim sClinicIDs As String = String.Empty

        Dim n As Integer = 0

        For n = 0 To lstClinic.SelectedItems.Count - 1
            ' ServiceSiteID is read late-bound from each selected item, so the list must be bound
            ' to service-site objects.
            sClinicIDs = sClinicIDs & lstClinic.SelectedItems.Item(n).ServiceSiteID & ", "
        Next

        If sClinicIDs.Length <> 0 Then
            sClinicIDs = sClinicIDs.Substring(0, sClinicIDs.Length - 2)
        End If

        Return sClinicIDs
    End Function

    Private Sub GenerateReport()
        Dim o As New dsUnduplicatedParticipantReportData
        Dim participationDissagregationStats As New UnduplicatedReportedParticipants

        Try
            ' Get the destination
            Me.mOutputDestination = CtlReportDestination1.OutputDestination

            ' All five selection properties are read here; an empty GranteeID, AgencyID or
            ' ClinicIDs string is passed as is for scopes that do not use that level.
            o = ServiceAgents.Instance.ParticipantServicesAgent.LoadUnduplicatedReportedParticipantData(ReportBy, CYM, GranteeID, AgencyID, ClinicIDs)

            ' A Nothing result is reported with a resource message, and nothing is rendered.
            If Not o Is Nothing Then

                Dim MonthName As String = Me.cboMonth.Text.ToLower
                ' Normalizes the displayed month name to an initial capital: "MARCH" and "march"
                ' both become "March".
                MonthName = MonthName.Substring(0, 1).ToUpper & MonthName.Substring(1).ToLower

                Dim sa As New WIC.Shared.Security.AuthenticationManager

                Dim rptParameters As New List(Of ReportParameter)

                rptParameters.Add(New ReportParameter("parReportHeading", WIC.LocalCache.BusinessRules.GetReportHeading()))
                ' The two-digit month comes from the list position, not from the month value: the
                ' third entry, index 2, becomes "03".
                rptParameters.Add(New ReportParameter("parReportingMonth", CType(Me.cboMonth.SelectedIndex + 1, Integer).ToString("00")))
                rptParameters.Add(New ReportParameter("parReportingMonthYear", MonthName & " " & nudYear.Text))
                rptParameters.Add(New ReportParameter("UserName", sa.CurrentUser.FullName))
                rptParameters.Add(New ReportParameter("parPCMonthEndDate", ProcessControlCurrentMonthEndDate))

                If mOutputDestination = OutputDestination.Printer Then
                    ' The printer path always prints one landscape, single-sided copy.
                    ReportManager.SendReportToPrinter(o, rptParameters.ToArray, participationDissagregationStats.ReportPath, PrinterType.FullSheet, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                ElseIf mOutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(o, rptParameters.ToArray, participationDissagregationStats.ReportPath, OutputFileFormat.Excel)
                ElseIf mOutputDestination = OutputDestination.Viewer Then
                    ReportManager.SendReportToViewer(o, rptParameters.ToArray, participationDissagregationStats.ReportPath, PrinterType.Reports, participationDissagregationStats.ReportName, Copies:=1)
                ElseIf mOutputDestination = OutputDestination.Excel Then
                    ' The Excel path builds header details on an export helper and writes a file
                    ' only when the user confirms a file name in the save dialog; cancelling
                    ' produces no output.
                    Dim objExcel As New Windows.Reporting.ExportToExcel
                    With objExcel
                        .Reportname = participationDissagregationStats.ReportName
                        ' The staff name here comes from the thread's principal, while the other
                        ' outputs use the authenticated user's full name.
                        .StaffMemberName = System.Threading.Thread.CurrentPrincipal.Identity.Name

                        'set the report location
                        .ReportLocation = BusinessRules.GetReportHeading().ToString()

                        'Build date range parameter string
                        .DateRange = "Month of " & MonthName & " " & nudYear.Text

                        .ReportID = "CLD035"

                        'Populate report field information for the header
                        .ReportFields = participationDissagregationStats.ExcelReportHeaders
                    End With

                    'Call the Save as Excel Method
                    SaveFileDialog1.Filter = "Excel Worksheets|*.xls|All Files|*.*"
                    SaveFileDialog1.DefaultExt = "xls"
                    If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        Dim strNewFileName As String = SaveFileDialog1.FileName
                        objExcel.SaveAsExcel(o, participationDissagregationStats.ReportName, objExcel.ReportID, Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape, objExcel.ReportFields, objExcel.ReportLocation, objExcel.StaffMemberName, participationDissagregationStats.ExcelColumnFormats, objExcel.DateRange, strNewFileName)
                    End If

                End If

            Else
                MsgBox(mResourceManager.GetString(CType(10204, Long)), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            ' Errors are handled here and not rethrown, so btnOk_Click still sets DialogResult to
            ' OK after a failed generation.
            HandleException(ex, Me.Text)
        Finally
            o = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Enables or disables only the form's direct child controls of the listed types, plus the
    ''' destination control; children of a GroupBox follow their container's Enabled state, and
    ''' buttons are not in the list, so OK and Cancel stay enabled.
    ''' </summary>
    Private Sub EnableControls(ByVal Enable As Boolean)
        Dim c As Control

        For Each c In Me.Controls
            If TypeOf c Is System.Windows.Forms.TextBox Or _
               TypeOf c Is System.Windows.Forms.ComboBox Or _
               TypeOf c Is System.Windows.Forms.Label Or _
               TypeOf c Is System.Windows.Forms.ListBox Or _
               TypeOf c Is System.Windows.Forms.RadioButton Or _
               TypeOf c Is System.Windows.Forms.NumericUpDown Or _
               TypeOf c Is System.Windows.Forms.GroupBox Then
                c.Enabled = Enable
            End If
        Next

        CtlReportDestination1.Enabled = Enable

        ' Refresh repaints at once so the disabled state is visible while the report runs on the
        ' UI thread.
        Me.Refresh()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmGenerateUnduplicatedReportedParticipationReportDialog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.SiteOperations, _
                WIC.Common.HelpIntegration.MainExecutableModeEnum.Windows)
            Me.HelpProvider1.SetHelpKeyword(Me, "SO/generate_unduplicated_reported_participation_bf_amt_ethnicity_race_cld035.htm")

            ' Set select mode of list box
            Me.lstClinic.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended

            Me.optGrantee.Visible = mbIncludeGrantees
            Me.lblGrantee.Visible = mbIncludeGrantees
            ' Setting index 0 after LoadGrantee has reattached the handler fires
            ' cboGrantee_SelectedIndexChanged with the blank row, which loads all agencies when
            ' the Agency or Clinic option is checked.
            If mbIncludeGrantees = True Then
                LoadGrantee()
                If (Me.cboGrantee.Items.Count <> 0) Then
                    Me.cboGrantee.SelectedIndex = 0
                End If
            Else
                ' Without grantees, the State option takes the hidden Grantee option's position
                ' and all visible agencies are loaded at once.
                Me.optState.Left = Me.optGrantee.Left
                Me.cboGrantee.Visible = False
                LoadAgency()
            End If

            ' Months must be bound before the process-control defaults below, because assigning
            ' SelectedValue needs the bound list.
            LoadMonth()

            'Set default values
            Dim objProcessControl As New WIC.Utilities.ProcessControl
            Dim translator As New DRALENIA.BPDS.DataAccess.Translator

            translator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo, objProcessControl)

            mProcessControlCurrentMonthEndDate = objProcessControl.CurrentMonthEndDate
            nudYear.Value = CType(ProcessControlCurrentMonthEndDate.Year, Decimal)
            ' Selecting by value picks the month entry whose ExternalID equals the month number as
            ' text, for example "6" for June.
            cboMonth.SelectedValue = CType(ProcessControlCurrentMonthEndDate.Month, Integer).ToString
            ' These two fields set the upper bound that Verify enforces.
            mProcessControlCurrMonth = ProcessControlCurrentMonthEndDate.Month
            mProcessControlCurrYear = ProcessControlCurrentMonthEndDate.Year

            Windows.Common.WindowsFormUtilities.SpaceControlsEvenly(Me.GroupBox1)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Clinic scope: the agency box and clinic list are enabled and cleared so the user picks an
    ''' agency and then clinics; errors in these steps are skipped through On Error Resume Next.
    ''' </summary>
    Private Sub optClinic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optClinic.Click
        On Error Resume Next

        Me.cboAgency.Enabled = True

        Me.cboAgency.SelectedIndex = -1

        Me.lstClinic.Enabled = True
        Me.lstClinic.BackColor = System.Drawing.Color.White
        Me.lstClinic.DataSource = Nothing
        Me.lstClinic.Refresh()


        If Me.cboGrantee.Visible = True Then
            Me.cboGrantee.Enabled = True
            ' Clearing the grantee makes cboGrantee_SelectedIndexChanged exit early, so the agency
            ' list is not reloaded here.
            Me.cboGrantee.SelectedIndex = -1
        End If

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Agency scope: clinics are cleared and disabled, and the agency list is reloaded, filtered by
    ''' grantee when the grantee box is shown and has text, otherwise in full.
    ''' </summary>
    Private Sub optAgency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAgency.Click
        Try
            Me.cboAgency.Enabled = True

            Me.cboAgency.SelectedIndex = -1

            Me.lstClinic.DataSource = Nothing
            Me.lstClinic.Refresh()
            Me.lstClinic.Enabled = False
            Me.lstClinic.BackColor = System.Drawing.SystemColors.Control


            If Me.cboGrantee.Visible = True Then
                Me.cboGrantee.Enabled = True
                Me.cboGrantee.SelectedIndex = -1

                If Me.cboGrantee.Text <> "" Then
                    LoadAgency(CInt(GranteeID))
                Else
                    LoadAgency()
                End If
            Else

                LoadAgency()
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Grantee scope: the agency box and clinics are cleared and disabled, leaving only the grantee
    ''' choice.
    ''' </summary>
    Private Sub optGrantee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGrantee.Click
        On Error Resume Next

        Me.cboAgency.Enabled = False
        Me.cboAgency.SelectedIndex = -1

        Me.lstClinic.DataSource = Nothing
        Me.lstClinic.Refresh()
        Me.lstClinic.Enabled = False
        Me.lstClinic.BackColor = System.Drawing.SystemColors.Control

        If Me.cboGrantee.Visible = True Then
            Me.cboGrantee.Enabled = True
            Me.cboGrantee.SelectedIndex = -1
        End If

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' State scope: every lower-level selector is cleared and disabled, so GranteeID, AgencyID and
    ''' ClinicIDs all read as empty.
    ''' </summary>
    Private Sub optState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optState.Click
        On Error Resume Next

        Me.cboAgency.Enabled = False
        Me.cboAgency.SelectedIndex = -1

        Me.lstClinic.DataSource = Nothing
        Me.lstClinic.Items.Clear()
        Me.lstClinic.Enabled = False
        Me.lstClinic.BackColor = System.Drawing.SystemColors.Control

        If Me.cboGrantee.Visible = True Then
            Me.cboGrantee.Enabled = False
            Me.cboGrantee.SelectedIndex = -1
        End If

        On Error GoTo 0
    End Sub


    Private Sub cboGrantee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGrantee.SelectedIndexChanged
        Try
            ' A deselection, such as an option handler resetting the box, ends here without
            ' touching the agencies.
            If Me.cboGrantee.SelectedIndex = -1 Then
                Exit Sub
            End If

            ' Any clinic list belongs to the previous grantee's agencies, so it is cleared before
            ' the agencies reload.
            Me.lstClinic.DataSource = Nothing
            Me.lstClinic.Items.Clear()

            ' Agencies are reloaded only for the Agency and Clinic scopes. The blank row gives an
            ' empty GranteeID, which is not numeric, so all visible agencies load; a real grantee
            ' narrows the list.
            If optAgency.Checked = True Or optClinic.Checked = True Then
                Me.cboAgency.Enabled = True
                ' Once a grantee is selected, LoadAgency(Grantee) to load the agencies associated with that grantee
                If IsNumeric(Me.GranteeID) Then
                    LoadAgency(CInt(Me.GranteeID))
                Else
                    LoadAgency()
                End If

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged
        ' With no agency chosen, the clinic list is emptied so ClinicIDs cannot carry clinics of
        ' an earlier agency.
        If Me.cboAgency.SelectedIndex = -1 Then
            Me.lstClinic.DataSource = Nothing
            Me.lstClinic.Items.Clear()
            Exit Sub
        End If

        Dim o As New WIC.Utilities.ServiceSites
        Dim filters As New BPDS.DataAccess.Filters

        Try
            Me.lstClinic.DataSource = Nothing
            Me.lstClinic.Items.Clear()

            ' Clinics are loaded only for the Clinic scope; other scopes leave the list empty.
            If optClinic.Checked = True Then
                Dim s As New WIC.LocalCache.LocalReferenceData

                ' Service sites are read from the local cache, filtered to the chosen agency's
                ' AgencyId.
                filters.Add(New BPDS.DataAccess.Filter("AgencyId", BPDS.DataAccess.OperatorType.Equals, Me.cboAgency.SelectedValue), BPDS.DataAccess.ComparerType.And)

                s.GetData(LocalReferenceData.TableEnum.ServiceSite, Utilities.Mapping.ServiceSiteMapping.GetMappings(), o, filters)
                s = Nothing
                filters = Nothing

                If o.Count > 0 Then
                    With Me.lstClinic
                        .BindingContext = New BindingContext
                        .DataSource = o
                        .ValueMember = "ServiceSiteId"
                        .DisplayMember = "Name"
                    End With
                    ' No clinic is preselected, so Verify fails until the user picks at least one.
                    Me.lstClinic.SelectedIndex = -1
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            o = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Controls are disabled for the whole run and re-enabled in Finally whatever happens. A
    ''' verification exception from Verify skips GenerateReport and the DialogResult assignment,
    ''' leaving the dialog open for correction.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            EnableControls(False)
            Verify()
            GenerateReport()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally

            Me.Cursor = Cursors.Default
            EnableControls(True)
        End Try
    End Sub

End Class
