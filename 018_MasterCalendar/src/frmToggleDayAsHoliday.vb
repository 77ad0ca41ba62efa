Option Strict On
Option Explicit On 

Imports System.Text
Imports System.ComponentModel
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.Calendar
Imports WIC.Common
Imports WIC.Common.HelpIntegration
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Utilities.Mapping


Partial Public Class frmToggleDayAsHoliday

    '-----------------------------------------------------------------------
    'Declares
    '
    'brief Contains the data that is to be shown.
    '-----------------------------------------------------------------------
#Region "Constants"

    ''' <summary>
    ''' The two trailing spaces separate the title from the date appended in
    ''' InitializeInterface.
    ''' </summary>
    Private Const Title As String = "Mark Day as Holiday  "

#End Region

#Region "Friend data"

    Private mAgencyId As String
    Private mClinicId As String
    Private mSelectedDate As DateTime
    Private mBusinessDays As BusinessDays
    Private mHolidays As Holidays

    ' BPDS Objects
    Private mTranslator As New Translator
    Private mResourceManager As WIC.Common.ResourceManager
    Private mUtils As WIC.Common.Utilities
    Private mBrokenRules As New Rules

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    '-----------------------------------------------------------------------
    'frmToggleDayAsHoliday - Public properties
    '-----------------------------------------------------------------------
#Region "Public Properties"

    '''<summary>
    ''' Gets or sets the agency ID to toggle day as a holiday
    '''</summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    '''<summary>
    ''' Gets or sets the clinic ID to toggle day as a holiday
    '''</summary>
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    '''<summary>
    ''' Gets or sets the date to toggle day as a holiday
    '''</summary>
    Public Property SelectedDate() As DateTime
        Get
            Return mSelectedDate
        End Get
        Set(ByVal Value As DateTime)
            mSelectedDate = Value
        End Set
    End Property

#End Region


    '-----------------------------------------------------------------------
    'frmToggleDayAsHoliday - Private Methods
    '
    'brief Contains private methods.
    '-----------------------------------------------------------------------
#Region "Private Methods"

    '''<summary>
    ''' Load holidays
    '''</summary>
    Private Sub LoadHolidays()
        Dim BOStream As String
        Try
            'Get the holidays
            BOStream = WIC.ServiceAgents.ServiceInstance.CalendarServices().GetHolidays(mAgencyId, mClinicId, mSelectedDate, mSelectedDate)
            ' This fills the collection in place, so mHolidays must already be created before
            ' this call.
            mTranslator.fromXML(BOStream, CType(mHolidays, BusinessObjectCollection))
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub LoadBusinessDays()
        Dim BOStream As String
        Try
            'Get the Business days
            BOStream = WIC.ServiceAgents.ServiceInstance.CalendarServices().GetBusinessDays(mAgencyId, mClinicId, mSelectedDate, mSelectedDate)
            mTranslator.fromXML(BOStream, CType(mBusinessDays, BusinessObjectCollection))
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '''<summary>
    ''' Initializes the user interface.
    '''</summary>
    Private Sub InitializeInterface()
        Try
            mResourceManager = New WIC.Common.ResourceManager
            Me.Icon = mResourceManager.GetIcon(4057D)

            ''Initialize Holidays
            mHolidays = New Holidays

            ''Get the holidays
            LoadHolidays()

            ''Initialize Business Days
            mBusinessDays = New BusinessDays

            LoadBusinessDays()

            ' MinValue means SelectedDate was never set, so the designer's title text is kept.
            If Not mSelectedDate.Equals(DateTime.MinValue) Then Me.Text = Title & Format(mSelectedDate, "MMMM dd, yyyy")

            ' An existing holiday's description is shown so it can be edited or kept.
            If mHolidays.Count > 0 Then
                txtDescription.Text = mHolidays(0).Description
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    '''<summary>
    ''' Toggles holiday flag
    '''</summary>
    Private Sub ToggleHoliday()
        Dim BOStream As String = String.Empty
        Dim holiday As New WIC.Calendar.Holiday
        Dim clinics As New ArrayList

        Try
            If chkMarkDayAsHoliday.Checked Then
                If chkApplyToAgency.Checked Then
                    clinics = GetClinics(mAgencyId)
                    ' With no cached clinics for the agency, nothing is saved and no error is
                    ' raised.
                    If clinics.Count > 0 Then
                        WIC.ServiceAgents.ServiceInstance.CalendarServices().SaveHolidays(mAgencyId, clinics.ToArray, mSelectedDate, txtDescription.Text.Trim)
                    End If
                Else
                    ' With no holiday loaded for the date, a new one is built from the form
                    ' fields. Otherwise the loaded one is updated, keeping its other fields.
                    If mHolidays.Count = 0 Then
                        holiday.AgencyId = mAgencyId
                        holiday.ClinicId = mClinicId
                        holiday.Description = txtDescription.Text.Trim
                        holiday.HolidayDate = mSelectedDate
                    Else
                        holiday = mHolidays.Item(0)
                        holiday.Description = txtDescription.Text.Trim
                    End If

                    mTranslator.toXML(holiday, BOStream)
                    WIC.ServiceAgents.ServiceInstance.CalendarServices().SaveHoliday(BOStream)
                End If
            Else
                If chkApplyToAgency.Checked Then
                    ' The agency-wide delete runs only when the load in InitializeInterface
                    ' found a holiday for the date.
                    If mHolidays.Count > 0 Then
                        'should delete all holidays for a specific agency
                        WIC.ServiceAgents.ServiceInstance.CalendarServices().DeleteHolidays(mAgencyId, mSelectedDate)
                    End If
                Else
                    If mHolidays.Count > 0 Then
                        ' Only the first loaded holiday is deleted.
                        mTranslator.toXML(mHolidays(0), BOStream)
                        WIC.ServiceAgents.ServiceInstance.CalendarServices().DeleteHoliday(BOStream)
                    End If
                End If

            End If
        Catch ex As Exception
            Throw ex
        Finally
            holiday = Nothing
        End Try
    End Sub

    '''<summary>
    ''' Check whether there are any business days for the selected date
    '''</summary>
    Private Function CheckBusinessDay() As String
        Dim busDay As WIC.Calendar.BusinessDay
        Dim clinics As New WIC.Utilities.ServiceSites
        Dim clinic As WIC.Utilities.ServiceSite
        Dim vstring As String = ""
        Dim filters As Filters
        Dim lookup As LocalReferenceData

        Try
            lookup = New LocalReferenceData
            ' Clinics come from the local reference cache, not the calendar service, and are
            ' then narrowed to this agency.
            lookup.GetData(LocalReferenceData.TableEnum.ServiceSites, ServiceSiteMapping.GetMappings(), clinics, Nothing, False)

            'Create a new filter criteria to filter clinics for a specific agency
            filters = New Filters
            filters.Add(New Filter("AgencyId", OperatorType.Equal, mAgencyId), ComparerType.And)

            clinics = CType(clinics.Search(filters), WIC.Utilities.ServiceSites)

            If clinics.Count > 0 Then
                ' One BusinessDay object is refilled for every clinic. Only the date it holds
                ' after each fill is compared.
                busDay = New WIC.Calendar.BusinessDay

                For Each clinic In clinics
                    'Fill business day (and only that business day) from the XML string
                    mTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices().GetBusinessDay(mAgencyId, clinic.ServiceSiteId, mSelectedDate), CType(busDay, Object))
                    ' DateTime equality compares ticks, so the time of day in mSelectedDate
                    ' must match as well.
                    If busDay.BusinessDate = mSelectedDate Then
                        ' Only the first clinic with hours on the date is reported, in the
                        ' form "ServiceSiteId - Name".
                        vstring = clinic.ServiceSiteId & " - " & clinic.Name
                        Return vstring
                    End If
                Next clinic
                busDay = Nothing
            End If

            ' The result is an empty string when the agency has no cached clinics or none has
            ' hours on the date.
            Return vstring
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    '''<summary>
    ''' Verifies form data for validity
    '''</summary>
    Private Sub Verify()
        Dim busDay As String = String.Empty

        Try
            ''Clear out any rules
            mBrokenRules.Clear()
            ClearHalo()

            ' Check if the description is entered
            If txtDescription.Text.Trim.Equals("") Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", "Description"), "", "Description")
            End If

            ' Check if any business days exist for the selected date 
            If chkApplyToAgency.Checked Then
                busDay = CheckBusinessDay().Trim
            End If

            ' busDay stays empty unless the agency-wide check ran, so a single-clinic change
            ' never gets the business-hours error.
            If Not busDay.Equals(String.Empty) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10245).Replace("{Clinic ID – Clinic Name}", busDay), "", "")
            End If

        Catch ex As Exception
            ' Any exception here becomes a rule message, so the caller always gets a
            ' FormVerificationException rather than the raw error.
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ''Throw the broken rule exception
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the ServiceSiteId of each cached clinic in the agency, or an empty list when
    ''' there are none.
    ''' </summary>
    Private Function GetClinics(ByVal AgencyID As String) As ArrayList
        Dim clinics As New WIC.Utilities.ServiceSites
        Dim clinic As WIC.Utilities.ServiceSite
        Dim agencyClinics As New ArrayList
        Dim filters As Filters
        Dim lookup As LocalReferenceData

        Try
            lookup = New LocalReferenceData
            lookup.GetData(LocalReferenceData.TableEnum.ServiceSites, ServiceSiteMapping.GetMappings(), clinics, Nothing, False)

            'Create a new filter criteria to filter clinics for a specific agency
            filters = New Filters
            filters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyID), ComparerType.And)

            clinics = CType(clinics.Search(filters), WIC.Utilities.ServiceSites)

            'get clinic IDs for a specific agency
            If clinics.Count > 0 Then
                For Each clinic In clinics
                    agencyClinics.Add(clinic.ServiceSiteId)
                Next clinic
            End If

            Return agencyClinics
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region


    '-----------------------------------------------------------------------
    'frmToggleDayAsHoliday - Event Methods
    '
    'brief Contains event methods.
    '-----------------------------------------------------------------------
#Region "Event Methods"

    '''<summary>
    ''' Form Load event handler.
    '''</summary>
    Private Sub frmToggleDayAsHoliday_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'setup the wait cursor
        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.CAS, HelpIntegration.MainExecutableModeEnum.Modal)

        Try
            '' Initialize the translator 
            mTranslator = New Translator

            ' A load failure is shown to the user and the form still opens.
            InitializeInterface()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '''<summary>
    ''' Closing event handler.
    '''</summary>
    Private Sub frmToggleDayAsHoliday_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        ' Clean up BPDS objects
        mTranslator = Nothing
        mResourceManager = Nothing
        mUtils = Nothing
        mBrokenRules = Nothing
    End Sub

    '''<summary>
    ''' Cancel button click event handler.
    '''</summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    '''<summary>
    ''' OK button click event handler.
    '''</summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify runs first and throws FormVerificationException on any broken rule, so
            ' nothing is saved and the dialog stays open when the input fails.
            Verify()
            ToggleHoliday()
            ' This is reached only when both the check and the save succeed; setting it closes
            ' the modal dialog with OK.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ' A failure leaves DialogResult unset, so the dialog stays open.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
