' A Windows form that copies the schedule of one clinic in an agency to another clinic the user
' picks, over a date range the user enters. On load it sets the title and icon, blanks both dates,
' and fills the clinic combo with the agency's service sites. OK and Apply both clear the
' broken-rule list, run verify, and throw a FormVerificationException if any rule failed.
' Otherwise they call the calendar service, turn its XML reply into a log and show that log in a
' modal viewer. OK then disposes the form, while Apply keeps it open. AgencyId is read when the
' form loads, so callers set it before showing the form.
Imports System.Windows.Forms
Imports System.Text
Imports WIC.DateTimeUtilities
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports DRALENIA.BPDS.Rules
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.BusinessObject
Imports DRALENIA.BPDS.BusinessObjectCollection
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Filter
Imports DRALENIA.BPDS.DataAccess.Filters
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Common.ResourceManager
Imports WIC.Common.HelpIntegration
Partial Public Class frmCopySchedule
    Implements IReset

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' These back fields are passed as they stand to the copy service and the log viewer, and
    ''' mAgencyId also filters the clinic list; nothing here checks them.
    ''' </summary>
    Private mAgencyId As String
    Private mSourceClinicId As String
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
    Public Property SourceClinicId() As String
        Get
            Return mSourceClinicId
        End Get
        Set(ByVal Value As String)
            mSourceClinicId = Value
        End Set
    End Property

    ''' <summary>
    ''' mBrokenrules lives for the whole form, so each OK or Apply click clears it before verify
    ''' adds to it.
    ''' </summary>
    Private mResourcemanager As New WIC.Common.ResourceManager
    Private mBrokenrules As New DRALENIA.BPDS.Rules
    Private Const Title As String = "Copy Schedule to Another Clinic"
    ''' <summary>
    ''' This is the character code of the Enter key (carriage return), compared against Asc(KeyChar)
    ''' in the KeyPress handler.
    ''' </summary>
    Private Const EnterKey As String = "13"

    ''' <summary>
    ''' Both date ends start blank so the user has to enter dates, and verify reports any end left
    ''' empty.
    ''' </summary>
    Private Sub Initialize()
        Me.Text = Title
        Me.Icon = mResourcemanager.GetIcon(4052D)
        Me.ctlDateRange.uccFrom.Text = ""
        Me.ctlDateRange.uccTo.Text = ""
    End Sub

    ''' <summary>
    ''' Only the target clinic is cleared; the dates are kept so the same range can be copied again
    ''' to another clinic.
    ''' </summary>
    Private Sub Reset() Implements IReset.Reset
        Me.cboClinic.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Any exception from the service call or from the XML translation is handled here and not
    ''' passed up, so the viewer is then never shown. The Finally block disposes the viewer whether
    ''' or not the copy worked.
    ''' </summary>
    Private Sub CopyClinicSchedule(ByVal scheduleAgencyId As String, _
                                   ByVal baseClinicId As String, _
                                   ByVal targetClinicId As String, _
                                   ByVal startDate As Date, _
                                   ByVal endDate As Date)
        Dim copyLog As New WIC.Common.Log()
        Dim xml As String
        Dim xlator As New DRALENIA.BPDS.DataAccess.Translator
        Dim eventLogViewer As New frmViewLog

        Try

            xml = WIC.ServiceAgents.ServiceInstance.CalendarServices().CopyClinicSchedule(scheduleAgencyId, baseClinicId, targetClinicId, startDate, endDate)
            ' The service reply is XML, which the Translator loads into copyLog; the log's text is
            ' what the viewer displays.
            xlator.fromXML(xml, CObj(copyLog))

            eventLogViewer.TextToDisplay = copyLog.ToString()
            eventLogViewer.Text = "Event Log - " + Me.Text
            eventLogViewer.CallingModule = CallingModuleTypeEnum.MasterCalendar
            eventLogViewer.CallingProcess = "8"
            eventLogViewer.AgencyId = mAgencyId
            eventLogViewer.ClinicId = mSourceClinicId
            eventLogViewer.ShowDialog()
            Reset()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            eventLogViewer.Dispose()
            xlator = Nothing
            copyLog = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Loads every service site from the local reference data, keeps only those whose AgencyId
    ''' matches, and relabels each for the combo. For example, site "012" named "Main" is shown as
    ''' "012 - Main". If no site matches, the combo is left unbound and empty, so verify reports
    ''' that no clinic was chosen.
    ''' </summary>
    Private Sub LoadClinic()
        Dim sb As System.Text.StringBuilder
        Dim siteFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim servicesitedata As LocalReferenceData
        Dim sites As WIC.Utilities.ServiceSites
        Dim site As WIC.Utilities.ServiceSite

        Try
            'load the service site info for this agency
            sites = New WIC.Utilities.ServiceSites
            servicesitedata = New LocalReferenceData()
            servicesitedata.GetData(LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), CType(sites, DRALENIA.BPDS.BusinessObjectCollection), Nothing, False)
            siteFilters = New DRALENIA.BPDS.DataAccess.Filters
            siteFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", OperatorType.Equal, mAgencyId), ComparerType.AndConditional)
            ' Search returns a new collection, which is cast back to ServiceSites so it can be
            ' bound below.
            sites = CType(sites.Search(siteFilters), WIC.Utilities.ServiceSites)


            If sites.Count > 0 Then
                For Each site In sites
                    sb = New System.Text.StringBuilder
                    With sb
                        .Append(site.ServiceSiteId)
                        .Append(" - ")
                        .Append(site.Name)
                    End With

                    site.Name = sb.ToString
                Next
                sb = Nothing

                With Me.cboClinic
                    ' A new BindingContext gives the combo its own position on the list, apart
                    ' from other controls on the form.
                    .BindingContext = New BindingContext()
                    .DataSource = sites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                    ' No clinic is preselected, so the user has to pick the target explicitly.
                    .SelectedIndex = -1
                End With
            End If
            sites = Nothing
            siteFilters = Nothing
            servicesitedata = Nothing

        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one error per failed rule and throws nothing; the caller checks the count. From is
    ''' required and may not be before today. To is required and may not be more than one year past
    ''' today: exactly one year ahead passes, one year and one day fails. From may not be after To,
    ''' and a clinic must be chosen.
    ''' </summary>
    Private Sub verify()

        Dim strFromField As String = "From"
        Dim strToField As String = "To"

        ' For a Date, Nothing is the default value, which is what the blanked date control
        ' reports.
        If Me.ctlDateRange.StartDate = Nothing Then
            mBrokenrules.Add(LevelTypeEnum.Error, mResourcemanager.GetString(10032D). _
            Replace("{Control Label}", "Copy Schedule From Date"), "", strFromField)
        Else
            If ctlDateRange.StartDate < Now.Date Then
                mBrokenrules.Add(LevelTypeEnum.Error, mResourcemanager.GetString(10512D), "", strFromField)
            End If
        End If

        If Me.ctlDateRange.EndDate = Nothing Then
            mBrokenrules.Add(LevelTypeEnum.Error, mResourcemanager.GetString(10032D). _
            Replace("{Control Label}", "Copy Schedule To Date"), "", strToField)
        Else
            If ctlDateRange.EndDate > DateAdd(DateInterval.Year, 1, Now.Date) Then
                mBrokenrules.Add(LevelTypeEnum.Error, mResourcemanager.GetString(10211D), "", strToField)
            End If
        End If

        ' The order check runs only when both ends are set, so a blank field gives a single error.
        If Me.ctlDateRange.StartDate <> Nothing And Me.ctlDateRange.EndDate <> Nothing Then
            If Me.ctlDateRange.StartDate > Me.ctlDateRange.EndDate Then
                mBrokenrules.Add(LevelTypeEnum.Error, mResourcemanager.GetString(10513D), "", strToField)
            End If
        End If

        If Me.cboClinic.SelectedIndex = -1 Then
            mBrokenrules.Add(LevelTypeEnum.Error, mResourcemanager.GetString(10122D). _
            Replace("{Control Label}", "To Clinic"), "", "cboClinic")

        End If

    End Sub

    Private Sub frmCopySchedule_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.Cursor = Cursors.WaitCursor
            ' The help file path is built from the application base directory.
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + GetHelpPath(MainExecutableEnum.Clinic, MainExecutableModeEnum.Online)

            Initialize()
            LoadClinic()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' CopyClinicSchedule handles its own exceptions, so Dispose runs after a copy attempt even if
    ''' the copy failed. Only a validation failure keeps the form open.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            mBrokenrules.Clear()
            verify()

            If mBrokenrules.Count > 0 Then
                ' The exception goes to this method's own Catch, where HandleException reports the
                ' broken rules and the form stays open.
                Throw (New FormVerificationException(mBrokenrules))
            End If

            CopyClinicSchedule(mAgencyId, mSourceClinicId, CStr(cboClinic.SelectedValue), _
                                Me.ctlDateRange.StartDate, ctlDateRange.EndDate)

            Me.Dispose()

        Catch Ex As Exception
            HandleException(Ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Works like OK, but keeps the form open and clears the clinic so the same range can be copied
    ''' to another clinic.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            mBrokenrules.Clear()
            verify()

            If mBrokenrules.Count > 0 Then
                Throw (New FormVerificationException(mBrokenrules))
            End If

            CopyClinicSchedule(mAgencyId, mSourceClinicId, cboClinic.SelectedValue.ToString(), _
                                Me.ctlDateRange.StartDate, ctlDateRange.EndDate)
            Reset()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmCopySchedule_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter acts as OK only when the combo list is closed, where Enter picks an item instead,
        ' and when focus is not on a button, which handles Enter itself.
        If Asc(e.KeyChar) = EnterKey AndAlso Not Me.cboClinic.DroppedDown _
            AndAlso Not TypeOf Me.ActiveControl Is Button Then
            e.Handled = True
            btnOk_Click(sender, e)
        End If
        'allow FromDate and ToDate to without specifying end date
    End Sub

    ''' <summary>
    ''' When a From date is set and To is still blank, To is set to the same day, which gives a
    ''' one-day range.
    ''' </summary>
    Private Sub CtlDateRange_FromDateChanged() Handles ctlDateRange.FromDateChanged
        If Me.ctlDateRange.StartDate <> Nothing And Me.ctlDateRange.EndDate = Nothing Then
            Me.ctlDateRange.EndDate = Me.ctlDateRange.StartDate
        End If
    End Sub
End Class
