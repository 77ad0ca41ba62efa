' Collects the filters for a food instrument redemption report (agency, clinic, WIC status,
' priority, month and year) and hands them back through public properties. On load it reads
' process control data to preselect the month-end month, and fills the agency, WIC status and
' month lists from the local reference cache. Picking an agency reloads the clinic list, and
' picking a WIC status reloads the priority list; choosing "(all)" disables the dependent combo
' instead. On OK, Verify gathers broken rules and throws if there are any; otherwise each
' selection is copied into its property, with "(all)" turned into an empty string, and
' DialogResult is set to OK.
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.Common.Mapping
Imports WIC.Participant
Imports WIC.Participant.Mapping
Imports WIC.ServiceAgents

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.FormVerificationException
Imports DRALENIA.BPDS.DataAccess

Public Class frmFIRedemptionDialog
    Inherits WIC.Windows.Common.frmReportDialogWithDestination

    Private Const FormTitle As String = "Generate Food Instrument Redemption Report"
    ''' <summary>
    ''' Sentinel inserted at index 0 of every filter list; the code compares each combo's Text
    ''' against it to decide "no filter", and OnOK_Click turns it into String.Empty.
    ''' </summary>
    Private Const AllText As String = "(all)"

    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' Reused across Verify calls; it is cleared at the start of each call so only the current
    ''' pass's problems are reported.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules

    Private mClinicId As String
    Private mAgencyId As String
    Private mWicStatusCode As String
    Private mPriorityCode As String
    ''' <summary>
    ''' Month and year are filled only in OnOK_Click, from the month combo's padded value and the
    ''' year box's text.
    ''' </summary>
    Private mSelectedMonth As Integer
    Private mSelectedYear As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property ClinicId() As String
        Get
            Return Me.mClinicId
        End Get
        Set(ByVal Value As String)
            Me.mClinicId = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return Me.mAgencyId
        End Get
        Set(ByVal Value As String)
            Me.mAgencyId = Value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return Me.mWicStatusCode
        End Get
        Set(ByVal Value As String)
            Me.mWicStatusCode = Value
        End Set
    End Property

    Public Property PriorityCode() As String
        Get
            Return Me.mPriorityCode
        End Get
        Set(ByVal Value As String)
            Me.mPriorityCode = Value
        End Set
    End Property

    Public Property SelectedMonth() As Integer
        Get
            Return Me.mSelectedMonth
        End Get
        Set(ByVal Value As Integer)
            Me.mSelectedMonth = Value
        End Set
    End Property

    Public Property SelectedYear() As Integer
        Get
            Return Me.mSelectedYear
        End Get
        Set(ByVal Value As Integer)
            Me.mSelectedYear = Value
        End Set
    End Property
#Region " Methods "

    ''' <summary>
    ''' Creates mResourceManager, which Verify needs to build every error message, so this must have
    ''' run before OK is pressed.
    ''' </summary>
    Private Sub Initialize()

        Try
            Dim oProcessControl As WIC.Utilities.ProcessControl

            Dim mTranslator As DRALENIA.BPDS.DataAccess.Translator
            mResourceManager = New WIC.Common.ResourceManager
            ' Assign icon to form.
            Me.Icon = mResourceManager.GetIcon(New Decimal(4042))
            ' Assign text to form header
            Me.Text = FormTitle
            oProcessControl = New WIC.Utilities.ProcessControl


            mTranslator = New Translator

            ' Fills oProcessControl from the XML returned by the system service; only
            ' CalendarMonthEndDate is used afterward, to preselect the month.
            mTranslator.fromXML(ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo(), oProcessControl)

            LoadAgencies()

            LoadWicStatuses()

            ' LoadMonth must run before the month value is set below, or there would be no list to
            ' select from.
            LoadMonth()

            ' Limits the year to the range 1900 through the current year; Verify checks the same
            ' bounds against the typed text.
            Me.nupYear.Maximum = System.DateTime.Today.Year
            Me.nupYear.Minimum = New Decimal(1900)
            Me.nupYear.Value = System.DateTime.Today.Year

            ' Month values in the list are two-digit strings (LoadMonth pads them), so the
            ' month-end month is padded the same way; for example, month 3 becomes "03" and
            ' matches that item's ExternalID.
            Me.cboMonth.SelectedValue = oProcessControl.CalendarMonthEndDate.Month.ToString.PadLeft(2, "0"c)

        Catch ex As Exception

            ' The Load handler catches this and reports it through HandleException.
            Throw ex

        End Try

    End Sub


    ''' <summary>
    ''' Loads only agencies whose HIDDENAGENCY flag is "N", prepends the "(all)" sentinel and binds
    ''' the list with nothing selected.
    ''' </summary>
    Private Sub LoadAgencies()

        Dim mobjDataProvider As LocalCache.LocalReferenceData
        Dim mAgencies As WIC.Utilities.Agencies
        Dim moFilters As DRALENIA.BPDS.DataAccess.Filters

        Try
            moFilters = New DRALENIA.BPDS.DataAccess.Filters
            mAgencies = New WIC.Utilities.Agencies
            mobjDataProvider = New LocalCache.LocalReferenceData

            moFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "N"), DRALENIA.BPDS.DataAccess.ComparerType.[And])

            mobjDataProvider.GetData(LocalCache.LocalReferenceData.TableEnum.Agencies, WIC.Utilities.Mapping.AgencyMapping.GetMappings, mAgencies, moFilters, False)
            mAgencies.Insert(0, AllText)
            ' The handler is detached while binding so that setting DataSource and SelectedIndex
            ' does not run LoadServicesites against a half-bound list; it is reattached right
            ' after.
            RemoveHandler Me.cboAgency.SelectedIndexChanged, AddressOf Me.cboAgency_SelectedIndexChanged
            With Me.cboAgency
                ' A new BindingContext gives this combo its own currency position instead of
                ' sharing the form's context with other bound controls.
                .BindingContext = New System.Windows.Forms.BindingContext
                .DataSource = mAgencies
                .ValueMember = "AgencyId"
                .DisplayMember = "Name"
                ' Starting with no selection makes Verify report the agency as missing until the
                ' user picks one, and leaves the clinic list unloaded until then.
                .SelectedIndex = -1
            End With
            AddHandler Me.cboAgency.SelectedIndexChanged, AddressOf Me.cboAgency_SelectedIndexChanged

        Catch ex As Exception

            Throw ex

        Finally
            moFilters = Nothing
            mAgencies = Nothing
            mobjDataProvider = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the agency selection changes. For a specific agency it rebuilds the clinic list
    ''' from sites whose AgencyId matches, sorted by ServiceSiteId, with "(all)" first and selected.
    ''' For "(all)" it shows "(all)" and disables the clinic combo.
    ''' </summary>
    Private Sub LoadServicesites()

        Dim mobjDataProvider As LocalCache.LocalReferenceData
        Dim oServiceSites As WIC.Utilities.ServiceSites

        Dim objFilters As DRALENIA.BPDS.DataAccess.Filters

        Try

            If Me.cboAgency.Text <> AllText Then

                Me.cboClinic.Enabled = True
                ' Clears the previous agency's clinics first. If the new agency has no sites, the
                ' combo stays empty with nothing selected, and Verify then flags the clinic.
                Me.cboClinic.DataSource = Nothing

                objFilters = New DRALENIA.BPDS.DataAccess.Filters
                oServiceSites = New WIC.Utilities.ServiceSites
                mobjDataProvider = New LocalCache.LocalReferenceData

                objFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, Me.cboAgency.SelectedValue), DRALENIA.BPDS.DataAccess.ComparerType.[And])

                mobjDataProvider.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, oServiceSites, objFilters, False)

                If oServiceSites.Count > 0 Then

                    oServiceSites.Sort("ServiceSiteId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                    oServiceSites.Insert(0, AllText)

                    With Me.cboClinic

                        .BindingContext = New System.Windows.Forms.BindingContext
                        .DataSource = oServiceSites
                        .ValueMember = "ServiceSiteId"
                        .DisplayMember = "Name"
                        .SelectedIndex = 0

                    End With

                End If

            Else

                ' OnOK_Click compares this text with AllText and sends an empty ClinicId.
                Me.cboClinic.Text = AllText
                Me.cboClinic.Enabled = False

            End If
        Catch ex As Exception

            Throw ex

        Finally

            objFilters = Nothing
            oServiceSites = Nothing
            mobjDataProvider = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Reads all WIC statuses with no filter and prepends "(all)". Selecting index 0 raises
    ''' SelectedIndexChanged, so LoadPriority runs and leaves priority disabled on "(all)".
    ''' </summary>
    Private Sub LoadWicStatuses()

        Dim mobjDataProvider As LocalCache.LocalReferenceData
        Dim mStatuses As WIC.Common.WicStatuses
        Dim moFilters As DRALENIA.BPDS.DataAccess.Filters

        Try
            moFilters = New DRALENIA.BPDS.DataAccess.Filters
            mStatuses = New WIC.Common.WicStatuses
            mobjDataProvider = New LocalCache.LocalReferenceData

            mobjDataProvider.GetData(LocalCache.LocalReferenceData.TableEnum.WicStatuses, WIC.Common.Mapping.WicStatusMapping.GetMappings, mStatuses, Nothing, False)
            mStatuses.Insert(0, AllText)
            With Me.cboWICStatus
                .BindingContext = New System.Windows.Forms.BindingContext
                .DataSource = mStatuses
                .ValueMember = "WicStatusCode"
                .DisplayMember = "Description"

                .SelectedIndex = 0
            End With

        Catch ex As Exception

            Throw ex

        Finally
            moFilters = Nothing
            mStatuses = Nothing
            mobjDataProvider = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Works like LoadServicesites, but for priorities: rows are filtered by the chosen WicStatus,
    ''' sorted ascending by Priority, and bound with Priority as both the value and the display
    ''' text.
    ''' </summary>
    Private Sub LoadPriority()

        Dim mobjDataProvider As LocalCache.LocalReferenceData
        Dim moPriorityPerWicStatus As WIC.Participant.PriorityPerWicStatusItems
        Dim moFilters As DRALENIA.BPDS.DataAccess.Filters

        Try

            If Me.cboWICStatus.Text <> AllText Then
                Me.cboPriority.Enabled = True
                Me.cboPriority.DataSource = Nothing
                moFilters = New DRALENIA.BPDS.DataAccess.Filters
                moPriorityPerWicStatus = New PriorityPerWicStatusItems
                mobjDataProvider = New LocalCache.LocalReferenceData
                moFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatus", DRALENIA.BPDS.DataAccess.OperatorType.Equal, Me.cboWICStatus.SelectedValue), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                mobjDataProvider.GetData(LocalCache.LocalReferenceData.TableEnum.PriorityPerWicStatusItem, WIC.Participant.Mapping.PriorityPerWicStatusItemMapping.GetMappings, moPriorityPerWicStatus, moFilters, False)
                ' When the status has no priorities, the combo stays cleared with nothing
                ' selected, and Verify reports the priority as missing.
                If moPriorityPerWicStatus.Count > 0 Then
                    moPriorityPerWicStatus.Sort("Priority", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    moPriorityPerWicStatus.Insert(0, AllText)
                    With Me.cboPriority
                        .BindingContext = New System.Windows.Forms.BindingContext
                        .DataSource = moPriorityPerWicStatus
                        .ValueMember = "Priority"
                        .DisplayMember = "Priority"
                        .SelectedIndex = 0


                    End With
                End If
            Else
                Me.cboPriority.Text = AllText
                cboPriority.Enabled = False
            End If

        Catch ex As Exception

            Throw ex

        Finally
            moFilters = Nothing
            moPriorityPerWicStatus = Nothing
            mobjDataProvider = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the month dictionary into the month combo, with ExternalID as the value and
    ''' Description as the text.
    ''' </summary>
    Private Sub LoadMonth()

        Dim moFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim retCollection As New LocalCache.DictionaryListItems
        Dim oitemList As LocalCache.DictionaryListItems
        Try

            'Get the list of item(s) from the local cache that are relevent to the dictionary category
            oitemList = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.Month, False, False)
            'Pad each month number to two digits
            Dim anItem As LocalCache.DictionaryListItem
            For Each anItem In oitemList
                ' Padding keeps a text sort in calendar order ("02" before "10", where "2" would
                ' sort after "10") and matches the padded month set in Initialize.
                anItem.ExternalID = anItem.ExternalID.ToString.PadLeft(2, "0"c)
            Next

            oitemList.Sort("ExternalID", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            ' Bind results to combo
            With Me.cboMonth
                .BindingContext = New System.Windows.Forms.BindingContext
                .DataSource = oitemList
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"

            End With

        Catch ex As Exception

            Throw ex

        Finally
            oitemList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Each failed check adds an Error rule whose message comes from a resource string, with
    ''' "{Control Label}" replaced by the field's label and the control's Tag passed along. Any rule
    ''' makes it throw FormVerificationException; OnOK_Click catches that before DialogResult is
    ''' set, so the dialog stays open.
    ''' </summary>
    Public Overrides Sub Verify()
        Try
            Me.mBrokenRules.Clear()
            Me.ClearHalo()

            If Me.cboAgency.SelectedIndex = -1 Then

                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(CType(ResourceId.InvalidControlValue_10041, Decimal)).Replace("{Control Label}", Me.lblAgency.Text), "", CType(Me.cboAgency.Tag, String))
            End If
            ' A clinic is required only when a specific agency is chosen, since "(all)" disables
            ' the clinic combo; the priority check below follows the same rule for WIC status.
            If Me.cboAgency.Text <> AllText Then
                If Me.cboClinic.SelectedIndex = -1 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(CType(ResourceId.InvalidControlValue_10041, Decimal)).Replace("{Control Label}", Me.lblClinic.Text), "", CType(Me.cboClinic.Tag, String))
                End If
            End If
            If Me.cboWICStatus.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(CType(ResourceId.InvalidControlValue_10041, Decimal)).Replace("{Control Label}", Me.lblWICStatus.Text), "", CType(Me.cboWICStatus.Tag, String))
            End If
            If Me.cboWICStatus.Text <> AllText Then
                If Me.cboPriority.SelectedIndex = -1 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(CType(ResourceId.InvalidControlValue_10041, Decimal)).Replace("{Control Label}", Me.lblPriority.Text), "", CType(Me.cboPriority.Tag, String))
                End If
            End If
            If Me.cboMonth.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(CType(ResourceId.InvalidControlValue_10041, Decimal)).Replace("{Control Label}", Me.lblMonth.Text), "", CType(Me.cboMonth.Tag, String))
            End If
            ' The year text can be blank if the user clears the box, so it is checked before any
            ' numeric comparison.
            If Me.nupYear.Text.Trim = "" Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(CType(ResourceId.PleaseEnterValue_10024, Decimal)).Replace("{Control Label}", Me.lblYear.Text), "", CType(Me.nupYear.Tag, String))
            Else
                ' Checked in order: later than this year, earlier than 1900, then the current
                ' year. In the current year the chosen month must not be later than today's month;
                ' for example, with today in month 5, choosing "07" converts to 7 and is rejected,
                ' while earlier years accept any month.
                If CDbl(Me.nupYear.Text) > System.DateTime.Today.Year Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(CType(ResourceId.DateMustLessThanToday_10443, Decimal)).Replace("{Control Label}", Me.lblYear.Text), "", CType(Me.nupYear.Tag, String))
                ElseIf CDbl(Me.nupYear.Text) < 1900 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(CType(ResourceId.YearLessThanFormatValue_10478, Decimal)).Replace("{Control Label}", Me.lblYear.Text), "", CType(Me.nupYear.Tag, String))
                ElseIf CDbl(Me.nupYear.Text) = System.DateTime.Today.Year Then
                    If Me.cboMonth.SelectedValue > System.DateTime.Today.Month Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(CType(ResourceId.CannedReportMonthMustLessOrEqualCurrentMonth_10424, Decimal)), "", CType(Me.cboMonth.Tag, String))
                    End If
                End If
            End If

            If Me.mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(Me.mBrokenRules)
            End If

        Catch ex As Exception

            Throw ex

        End Try
    End Sub

#End Region


#Region " Events "

    ''' <summary>
    ''' Ignores index -1 so that an empty selection does not trigger a clinic reload.
    ''' </summary>
    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged

        Try
            If Me.cboAgency.SelectedIndex > -1 Then
                Me.LoadServicesites()
            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        End Try

    End Sub

    Private Sub cboWICStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWICStatus.SelectedIndexChanged

        Try
            If Me.cboWICStatus.SelectedIndex > -1 Then
                Me.LoadPriority()
            End If

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        End Try


    End Sub
    ''' <summary>
    ''' Hides the inherited notice-type control and runs Initialize; any failure is reported through
    ''' HandleException, and the cursor is restored in Finally.
    ''' </summary>
    Private Sub frmFIRedemptionDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        Try
            Me.CtlNoticeType.Visible = False
            Me.Initialize()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Verify runs first, so the properties are set only when every check passes. Each "(all)" or
    ''' unselected combo becomes String.Empty, and the other combos supply their SelectedValue.
    ''' </summary>
    Overrides Public Sub OnOK_Click()

        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Verify()
            If Me.cboAgency.Text = AllText Then
                Me.AgencyId = String.Empty
            Else
                Me.AgencyId = Me.cboAgency.SelectedValue

            End If

            If Me.cboClinic.Text = AllText Then
                Me.ClinicId = String.Empty
            Else
                If Me.cboClinic.SelectedIndex > -1 Then
                    Me.ClinicId = Me.cboClinic.SelectedValue
                Else
                    Me.ClinicId = String.Empty
                End If
            End If
            If Me.cboWICStatus.Text = AllText Then
                Me.WicStatusCode = String.Empty
            Else
                Me.WicStatusCode = Me.cboWICStatus.SelectedValue

            End If

            If Me.cboPriority.Text = AllText Then
                Me.PriorityCode = String.Empty

            Else
                If Me.cboPriority.SelectedIndex > -1 Then
                    Me.PriorityCode = Me.cboPriority.SelectedValue
                Else
                    Me.PriorityCode = String.Empty
                End If
            End If

            ' Both values are converted implicitly; for example, the month value "03" becomes 3,
            ' and the year box's trimmed text becomes an Integer.
            Me.SelectedMonth = Me.cboMonth.SelectedValue
            Me.SelectedYear = Me.nupYear.Text.Trim
            ' Setting DialogResult closes a modally shown dialog and tells the caller that the
            ' properties are filled.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

            ' Reset cursor.
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Closes without touching the properties, so they keep whatever values they had before.
    ''' </summary>
    Overrides Public Sub OnCancel_Click()

        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            ' Reset cursor.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

End Class
