' A modal dialog in which the user picks a report scope (clinic, agency, grantee, state or all), a
' month and year, and the grantee, agency and clinic that scope needs; the caller then reads the
' choices back through the public properties. On load, Initialize fetches process-control data
' from the system service, fills the month list and either the agency or the grantee list, and
' seeds the date and CCYYMM fields. Picking a grantee narrows the agency list to that grantee's
' agencies, and picking an agency loads its clinics. btnOk_Click runs Verify first, and only a
' clean check lets it compute the report period, set the scope code and return DialogResult.OK.
' AgencyId, ClinicId and IsGranteeReport are read by Initialize, so they must be set before the
' form is shown.
Option Explicit On 

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Windows.Common.WindowsFormUtilities


Public Class frmReportDialogWithGranteeAgencyClinic

    ''' <summary>
    ''' Supplies the form icon and the numbered message templates that Verify fills with control
    ''' labels.
    ''' </summary>
    Private mResourceManager As New ResourceManager
    Private mReportManager As New WIC.Windows.Reporting.ReportManager

    ''' <summary>
    ''' Read once when the form is constructed; Initialize and the grantee selection handler use
    ''' this cached value, while btnOk_Click and Verify query the business rule again each time.
    ''' </summary>
    Dim mIncludeGrantees As Boolean = WIC.LocalCache.BusinessRules.GetIncludeGranteesEnabled()
    ''' <summary>
    ''' Together with mIncludeGrantees this decides whether the grantee radio, label and combo are
    ''' shown and whether the grantee list or the full agency list is loaded at start-up.
    ''' </summary>
    Dim mIsGranteeReport As Boolean = False

    Private mAgencyId As String = ""
    Private mClinicId As String = ""
    Private mGranteeId As String = ""
    Private mSelectedYear As Integer = 0
    Private mSelectedMonth As Integer = 0
    ''' <summary>
    ''' Current month-end date from process control, set by Initialize; btnOk_Click turns it into
    ''' ProcessControlCurrentCCYM.
    ''' </summary>
    Private mProcssControlCurrentDate As Date
    Private mReportedCYM As String = ""
    Private mProcessControlCurrentCCYM As String = ""

    Private mIsOCtCo As String = ""
    Private mIsNovCO As String = ""
    Private mIsDecCO As String = ""
    Private mIsJanCO As String = ""
    Private mIsFebCO As String = ""
    Private mIsMarCO As String = ""
    Private mIsAprCO As String = ""
    Private mIsMayCO As String = ""
    Private mIsJunCO As String = ""
    Private mIsJulCO As String = ""
    Private mIsAugCO As String = ""
    Private mIsSepCO As String = ""

    ''' <summary>
    ''' Federal current-year start date as text, set by Initialize and passed with the report period
    ''' to DetermineFedStartCCYYMM when OK is pressed.
    ''' </summary>
    Private msFedStartDate As String = ""
    ''' <summary>
    ''' The CCYYMM fields hold a four-digit year followed by a two-digit month, for example "202402"
    ''' for February 2024.
    ''' </summary>
    Private mCloseOutMothCCYYMM As String = ""
    Private mPriorMonth30DayCCYYMM As String = ""
    Private mFederalStartCCYM As String = ""
    Private mCurr_CCYYMM As String = ""
    Private mReportCCYM As String = ""

    ''' <summary>
    ''' Exposes the Integer scope code as text; the setter converts the text back to Integer, so "4"
    ''' stores 4 and non-numeric text raises a conversion error.
    ''' </summary>
    Public Property ReportBY() As String
        Get
            Return mReportBy
        End Get
        Set(ByVal Value As String)
            mReportBy = Value
        End Set
    End Property
    ''' <summary>
    ''' Year followed by a zero-padded month, built by btnOk_Click from the year box and month
    ''' combo.
    ''' </summary>
    Public Property ReportCCYM() As String
        Get
            Return mReportCCYM
        End Get
        Set(ByVal Value As String)
            mReportCCYM = Value
        End Set
    End Property


    ''' <summary>
    ''' Filled by btnOk_Click from the federal start date and the selected report period.
    ''' </summary>
    Public Property FederalStartCCYM() As String
        Get
            Return mFederalStartCCYM
        End Get
        Set(ByVal Value As String)
            mFederalStartCCYM = Value
        End Set
    End Property

    Public Property Curr_CCYYMM() As String
        Get
            Return mCurr_CCYYMM
        End Get
        Set(ByVal Value As String)
            mCurr_CCYYMM = Value
        End Set
    End Property

    Public Property CloseOutMothCCYYMM() As String
        Get
            Return mCloseOutMothCCYYMM
        End Get
        Set(ByVal Value As String)
            mCloseOutMothCCYYMM = Value
        End Set
    End Property

    Public Property PriorMonth30DayCCYYMM() As String
        Get
            Return mPriorMonth30DayCCYYMM
        End Get
        Set(ByVal Value As String)
            mPriorMonth30DayCCYYMM = Value
        End Set
    End Property


    Public Property IsOctCO() As String
        Get
            Return mIsOCtCo
        End Get
        Set(ByVal Value As String)
            mIsOCtCo = Value
        End Set
    End Property

    Public Property IsNovCO() As String
        Get
            Return mIsNovCO
        End Get
        Set(ByVal Value As String)
            mIsNovCO = Value
        End Set
    End Property
    Public Property IsDecCO() As String
        Get
            Return mIsDecCO
        End Get
        Set(ByVal Value As String)
            mIsDecCO = Value
        End Set
    End Property
    Public Property IsJanCO() As String
        Get
            Return mIsJanCO
        End Get
        Set(ByVal Value As String)
            mIsJanCO = Value
        End Set
    End Property
    Public Property IsFebCO() As String
        Get
            Return mIsFebCO
        End Get
        Set(ByVal Value As String)
            mIsFebCO = Value
        End Set
    End Property
    Public Property IsMarCO() As String
        Get
            Return mIsMarCO
        End Get
        Set(ByVal Value As String)
            mIsMarCO = Value
        End Set
    End Property

    Public Property IsAprCO() As String
        Get
            Return mIsAprCO
        End Get
        Set(ByVal Value As String)
            mIsAprCO = Value
        End Set
    End Property

    Public Property IsMayCO() As String
        Get
            Return mIsMayCO
        End Get
        Set(ByVal Value As String)
            mIsMayCO = Value
        End Set
    End Property

    Public Property IsJunCO() As String
        Get
            Return mIsJunCO
        End Get
        Set(ByVal Value As String)
            mIsJunCO = Value
        End Set
    End Property

    Public Property IsJulCO() As String
        Get
            Return mIsJulCO
        End Get
        Set(ByVal Value As String)
            mIsJulCO = Value
        End Set
    End Property
    Public Property IsAugCO() As String
        Get
            Return mIsAugCO
        End Get
        Set(ByVal Value As String)
            mIsAugCO = Value
        End Set
    End Property
    Public Property IsSepCO() As String
        Get
            Return mIsSepCO
        End Get
        Set(ByVal Value As String)
            mIsSepCO = Value
        End Set
    End Property
    ''' <summary>
    ''' Built in btnOk_Click from the process-control current month-end date, e.g. 31 March 2024
    ''' gives "202403".
    ''' </summary>
    Public Property ProcessControlCurrentCCYM() As String
        Get
            Return mProcessControlCurrentCCYM
        End Get
        Set(ByVal Value As String)
            mProcessControlCurrentCCYM = Value
        End Set
    End Property
    Public Property ReportedCYM() As String
        Get
            Return mReportedCYM
        End Get
        Set(ByVal Value As String)
            mReportedCYM = Value
        End Set
    End Property


    ''' <summary>
    ''' Set by Initialize from the process-control current month-end date.
    ''' </summary>
    Public Property ProcssControlCurrentDate() As Date
        Get
            Return mProcssControlCurrentDate
        End Get
        Set(ByVal Value As Date)
            mProcssControlCurrentDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Set by btnOk_Click from the month combo's ExternalID value, converted to Integer.
    ''' </summary>
    Public Property SelectedMonth() As Integer
        Get
            Return mSelectedMonth
        End Get

        Set(ByVal Value As Integer)
            mSelectedMonth = Value
        End Set
    End Property

    Public Property SelectedYear() As Integer
        Get
            Return mSelectedYear
        End Get

        Set(ByVal Value As Integer)
            mSelectedYear = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads, because Initialize reads it only once to choose between
    ''' the grantee and the agency start-up path.
    ''' </summary>
    Public Property IsGranteeReport() As Boolean
        Get
            Return mIsGranteeReport
        End Get
        Set(ByVal Value As Boolean)
            mIsGranteeReport = Value
        End Set
    End Property

    ''' <summary>
    ''' A value set before load is preselected in the agency combo by Initialize; btnOk_Click
    ''' overwrites it only for clinic and agency scopes.
    ''' </summary>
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

    ''' <summary>
    ''' Changed by each scope radio's Click handler and reset to ClinicReport by Initialize, because
    ''' checking radClinic in code does not raise its Click event.
    ''' </summary>
    Public Property ReportType() As StateOfficeReportEnum
        Get
            Return mReportType
        End Get
        Set(ByVal Value As StateOfficeReportEnum)
            mReportType = Value
        End Set
    End Property

    ''' <summary>
    ''' Scope code set by btnOk_Click: 0 for clinic, 1 for agency, 2 for state, 4 for grantee, and 3
    ''' when none of those radios is checked (the All scope).
    ''' </summary>
    Private mReportBy As Integer
    Private mReportType As StateOfficeReportEnum

    Public Property GranteeId() As String
        Get
            Return mGranteeId
        End Get
        Set(ByVal Value As String)
            mGranteeId = Value
        End Set
    End Property

    ''' <summary>
    ''' Closes without setting DialogResult to OK, so a caller using ShowDialog sees the dialog as
    ''' cancelled.
    ''' </summary>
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

    ''' <summary>
    ''' Any failure in Initialize is rethrown to this handler, which reports it through
    ''' HandleException instead of letting the form load crash.
    ''' </summary>
    Private Sub frmReportDialogWithGranteeAgencyClinic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Icon = mResourceManager.GetIcon(4042)
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub





    ''' <summary>
    ''' Clearing or rebinding the grantee combo raises this event with index -1, which is ignored.
    ''' The agency reload happens only when grantee reporting is active, and LoadGrantee detaches
    ''' this handler while it binds the list.
    ''' </summary>
    Private Sub cboGrantee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGrantee.SelectedIndexChanged
        If cboGrantee.SelectedIndex = -1 Then Exit Sub

        If mIncludeGrantees AndAlso IsGranteeReport Then
            LoadAgency(CType(cboGrantee.SelectedValue, Integer))
        End If
    End Sub

    ''' <summary>
    ''' Passes each key press in the year box to ValidateNumericUpDownYear, which decides whether
    ''' the key is accepted.
    ''' </summary>
    Private Sub nudYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYear.KeyPress
        Try
            ValidateNumericUpDownYear(nudYear, e)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clinic scope needs all three selections, so every combo is enabled and cleared. Clearing the
    ''' agency combo hits the -1 early exit in its handler, so the clinic combo keeps whatever items
    ''' it already had.
    ''' </summary>
    Private Sub radClinic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radClinic.Click
        Try

            mReportType = StateOfficeReportEnum.ClinicReport
            cboClinic.Enabled = True
            cboAgency.Enabled = True
            cboGrantee.Enabled = True

            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1

            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1

            ' Every scope handler re-enables and checks on-screen display in the destination
            ' control, so changing scope always resets the destination to the screen.
            CtlReportDestination1.rdoDisplayOnScreen.Enabled = True
            CtlReportDestination1.rdoDisplayOnScreen.Checked = True
        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Agency scope needs an agency, and a grantee when grantees apply, but no clinic, so the
    ''' clinic combo is disabled after all selections are cleared.
    ''' </summary>
    Private Sub radAgency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAgency.Click
        Try

            mReportType = StateOfficeReportEnum.AgencyReport

            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1

            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1

            cboClinic.Enabled = False
            cboAgency.Enabled = True
            cboGrantee.Enabled = True

            CtlReportDestination1.rdoDisplayOnScreen.Enabled = True
            CtlReportDestination1.rdoDisplayOnScreen.Checked = True

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Grantee scope leaves only the grantee combo enabled; agency and clinic are cleared and
    ''' disabled.
    ''' </summary>
    Private Sub rdoGrantee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radGrantee.Click
        Try

            mReportType = StateOfficeReportEnum.GranteeReport

            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1

            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1

            cboClinic.Enabled = False
            cboAgency.Enabled = False
            cboGrantee.Enabled = True

            CtlReportDestination1.rdoDisplayOnScreen.Enabled = True
            CtlReportDestination1.rdoDisplayOnScreen.Checked = True

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' State scope needs no selection, so all three combos are cleared and disabled, and
    ''' btnOk_Click records scope code 2.
    ''' </summary>
    Private Sub rdoState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radState.Click
        Try

            mReportType = StateOfficeReportEnum.StateReport

            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1

            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1

            cboAgency.Enabled = False
            cboClinic.Enabled = False
            cboGrantee.Enabled = False

            CtlReportDestination1.rdoDisplayOnScreen.Enabled = True
            CtlReportDestination1.rdoDisplayOnScreen.Checked = True

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Same control state as the state scope; btnOk_Click gives this case scope code 3 because it
    ''' is the one radio its If/ElseIf chain does not name.
    ''' </summary>
    Private Sub radALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radALL.Click
        Try

            mReportType = StateOfficeReportEnum.AllReport

            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1

            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1

            cboAgency.Enabled = False
            cboClinic.Enabled = False
            cboGrantee.Enabled = False

            CtlReportDestination1.rdoDisplayOnScreen.Enabled = True
            CtlReportDestination1.rdoDisplayOnScreen.Checked = True

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Loads the service sites of the chosen agency from the local reference cache into the clinic
    ''' combo. The clinic source is cleared first, so an agency with no sites leaves the clinic list
    ''' empty.
    ''' </summary>
    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged
        If cboAgency.SelectedIndex = -1 Then Exit Sub

        Dim serviceSites As New WIC.Utilities.ServiceSites
        Dim filters As New Filters
        Try
            cboClinic.DataSource = Nothing
            Dim localRefData As New LocalReferenceData
            filters.Add(New Filter("AgencyId", OperatorType.Equal, cboAgency.SelectedValue), ComparerType.And)
            localRefData.GetData(LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), serviceSites, filters, False)
            localRefData = Nothing
            filters = Nothing
            If serviceSites.Count > 0 Then
                For Each serviceSite As WIC.Utilities.ServiceSite In serviceSites

                    ' Combine ID and Name for dropdown display
                    Dim serviceSiteNameDisplay As New System.Text.StringBuilder()
                    With serviceSiteNameDisplay
                        .Append(serviceSite.ServiceSiteId)
                        .Append(" - ")
                        .Append(serviceSite.Name)
                    End With
                    serviceSite.Name = serviceSiteNameDisplay.ToString
                    serviceSiteNameDisplay = Nothing
                Next
                With cboClinic
                    ' A new BindingContext gives the clinic combo its own currency manager, so its
                    ' selected position does not follow other controls bound to the same list.
                    .BindingContext = New System.Windows.Forms.BindingContext
                    .DataSource = serviceSites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                End With
                ' Starts with no clinic chosen, so Verify reports a missing clinic until the user
                ' picks one.
                cboClinic.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            serviceSites = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Verify throws FormVerificationException when a rule fails; the Catch passes it to
    ''' HandleException and DialogResult is not set, so the dialog stays open for correction.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Try
            Verify()
            SelectedYear = Convert.ToInt32(nudYear.Value)
            SelectedMonth = cboMonth.SelectedValue
            ' Pads the month to two digits: year 2024 with month 3 gives "202403", and month 11
            ' gives "202411".
            If SelectedMonth > 9 Then
                mReportCCYM = SelectedYear.ToString + SelectedMonth.ToString
            Else
                mReportCCYM = SelectedYear.ToString + "0" + SelectedMonth.ToString
            End If
            mFederalStartCCYM = WIC.Common.Utilities.DetermineFedStartCCYYMM(msFedStartDate, mReportCCYM)
            mProcessControlCurrentCCYM = Year(mProcssControlCurrentDate).ToString + Month(mProcssControlCurrentDate).ToString.PadLeft(2, "0"c)
            ' Each branch assigns only the fields its scope uses; the other ids keep their earlier
            ' values, including any preset by the caller before load.
            If radClinic.Checked Then

                mReportBy = 0
                mAgencyId = CStr(cboAgency.SelectedValue)
                mClinicId = CStr(cboClinic.SelectedValue)
                ' The grantee id is captured only while the grantee business rule is enabled;
                ' otherwise mGranteeId keeps its previous value.
                If BusinessRules.GetIncludeGranteesEnabled() Then
                    mGranteeId = CStr(cboGrantee.SelectedValue)

                End If
            ElseIf radAgency.Checked Then

                mAgencyId = CStr(cboAgency.SelectedValue)
                mReportBy = 1

                If BusinessRules.GetIncludeGranteesEnabled() Then
                    mGranteeId = CStr(cboGrantee.SelectedValue)
                End If

            ElseIf radState.Checked Then

                mReportBy = 2

            ElseIf radGrantee.Checked Then
                mGranteeId = CStr(cboGrantee.SelectedValue)
                ' Goes through the String property, so CStr(4) is converted back to the Integer
                ' code 4.
                ReportBY = CStr(4)

            Else
                mReportBy = 3

            End If
            ' Setting DialogResult on a modal form closes it and returns OK to the caller.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Fills the month combo from the ParticipationMonth dictionary, ordered by SortValue.
    ''' ExternalID is the value member, and Verify and btnOk_Click use it as the month number.
    ''' Errors are rethrown to Initialize.
    ''' </summary>
    Private Sub LoadMonth()
        Dim months As DictionaryListItems
        Try
            months = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.ParticipationMonth, False, False)
            months.Sort("SortValue", SortDirection.Ascending)
            With cboMonth
                .BindingContext = New System.Windows.Forms.BindingContext
                .DataSource = months
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            months = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Turns the service's XML list of grantee clinics into objects; each item links a grantee to
    ''' an agency. The service is called again on every grantee change.
    ''' </summary>
    Private Function LoadGranteeClinics() As WIC.Utilities.GranteeClinics
        Dim xmlTranslator As Translator
        Try
            Dim result As New WIC.Utilities.GranteeClinics
            Dim xml As String = String.Empty
            xml = WIC.ServiceAgents.ServiceInstance.SystemServices.GetAllGranteeClinics()
            xmlTranslator = New Translator
            xmlTranslator.fromXML(xml, result)

            Return result
        Catch ex As Exception
            Throw ex
        Finally
            xmlTranslator = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads every agency not flagged HIDDENAGENCY and sorts it by name. The selection handler is
    ''' detached so that binding and the -1 reset do not trigger a clinic load, and the Finally
    ''' reattaches it even after an error.
    ''' </summary>
    Private Sub LoadAgency()
        Dim agencies As New WIC.Utilities.Agencies
        RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
        Try
            Dim localRefData As New LocalReferenceData
            Dim agency As New WIC.Utilities.Agencies()
            Dim filters As New Filters
            filters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.And)
            localRefData.GetData(LocalReferenceData.TableEnum.Agency, WIC.Utilities.Mapping.AgencyMapping.GetMappings(), agency, filters, False)
            agencies = agency
            localRefData = Nothing
            filters = Nothing
            If agencies.Count > 0 Then
                agencies.Sort("Name", SortDirection.Ascending)
                With cboAgency
                    .BindingContext = New System.Windows.Forms.BindingContext
                    .DataSource = agencies
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                End With
                cboAgency.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
            agencies = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Builds the agency ids linked to the chosen grantee, then keeps only those agencies from the
    ''' non-hidden list. The grantee-clinic fetch runs before the Try, so its errors reach the
    ''' caller rather than HandleException.
    ''' </summary>
    Private Sub LoadAgency(ByVal selectedGranteeId As Int32)
        Dim agencyIds As New Collections.Generic.List(Of Int32)
        Dim clinics As WIC.Utilities.GranteeClinics = LoadGranteeClinics()
        For Each clinic As WIC.Utilities.GranteeClinic In clinics
            If clinic.GranteeID = selectedGranteeId Then agencyIds.Add(clinic.AgencyID)
        Next
        Dim agencies As New WIC.Utilities.Agencies
        RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
        Try
            Dim localRefData As New LocalReferenceData
            Dim agency As New WIC.Utilities.Agencies()
            Dim filters As New Filters
            filters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.And)
            localRefData.GetData(LocalReferenceData.TableEnum.Agency, WIC.Utilities.Mapping.AgencyMapping.GetMappings(), agency, filters, False)
            agencies = agency
            ' Walks backwards so that RemoveAt does not shift items not yet visited; e.g. ids {3,
            ' 7} against agencies 3, 5 and 7 removes only 5.
            For i As Integer = agencies.Count - 1 To 0 Step -1
                If Not agencyIds.Contains(agencies.Item(i).AgencyId) Then
                    agencies.RemoveAt(i)
                End If
            Next
            localRefData = Nothing
            filters = Nothing
            If agencies.Count > 0 Then
                agencies.Sort("Name", SortDirection.Ascending)
                cboAgency.BindingContext = New System.Windows.Forms.BindingContext
                cboAgency.DataSource = agencies
                cboAgency.DisplayMember = "Name"
                cboAgency.ValueMember = "AgencyId"
            Else
                cboAgency.DataSource = Nothing
                cboAgency.Items.Clear()
            End If
            cboAgency.SelectedIndex = -1
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
            agencies = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs once on load. radClinic is checked in code, and that does not raise its Click event,
    ''' which is why mReportType is set explicitly below. The year is seeded from the federal start
    ''' year and later replaced by the current month-end year.
    ''' </summary>
    Private Sub Initialize()

        Try
            radClinic.Checked = True
            Dim processcontrol As New WIC.Utilities.ProcessControl
            Dim xmlTranslator As New Translator
            xmlTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo, processcontrol)
            nudYear.Value = processcontrol.FederalCurrentYearStartDate.Year
            LoadMonth()

            ' we will be loading the agency on the grantee_selected_index_changed event
            ' let's only load the agency if grantee is not included

            If (mIncludeGrantees And IsGranteeReport) Then
                ' On the grantee path the agency combo stays empty until a grantee is picked, so a
                ' preset agency id finds nothing to select.
                LoadGrantee()
            Else
                LoadAgency()
            End If
            ' Setting SelectedValue raises cboAgency_SelectedIndexChanged, which loads that
            ' agency's clinics, so the clinic preselect that follows can find its value.
            If mAgencyId.Length > 0 Then
                cboAgency.SelectedValue = mAgencyId
            End If
            If mClinicId.Length > 0 Then
                cboClinic.SelectedValue = mClinicId
            End If
            mReportType = StateOfficeReportEnum.ClinicReport
            If (mIncludeGrantees And IsGranteeReport) Then
                radGrantee.Visible = True
                cboGrantee.Visible = True
                lblGrantee.Visible = True

                ' The label is cut to 50 characters, and the radio text is split over two lines by
                ' Split2Lines; an empty name falls back to "Grantee" for both.
                lblGrantee.Text = Strings.Left(BusinessRules.GetGranteesName(), 50)
                radGrantee.Text = Split2Lines(BusinessRules.GetGranteesName())
                If radGrantee.Text = "" Then
                    radGrantee.Text = "Grantee"
                    lblGrantee.Text = "Grantee"
                End If

            Else
                radGrantee.Visible = False
                cboGrantee.Visible = False
                lblGrantee.Visible = False

            End If
            ' Runs after grantee visibility is decided, so the spacing in grpReportBy reflects
            ' whether the grantee radio is shown.
            WindowsFormUtilities.SpaceControlsEvenly(grpReportBy)

            msFedStartDate = CStr(processcontrol.FederalCurrentYearStartDate)

            mCurr_CCYYMM = processcontrol.CurrentMonthEndDateYYYYMM
            ' Pads the month to two digits, e.g. a close month end of 29 February 2024 gives
            ' "202402"; the prior month field follows the same pattern.
            mCloseOutMothCCYYMM = processcontrol.CloseMonthEndDate.Year.ToString + processcontrol.CloseMonthEndDate.Month.ToString.PadLeft(2, "0"c)

            mPriorMonth30DayCCYYMM = processcontrol.PriorMonthEndDate.Year.ToString + processcontrol.PriorMonthEndDate.Month.ToString.PadLeft(2, "0"c)
            mProcssControlCurrentDate = processcontrol.CurrentMonthEndDate

            nudYear.Value = processcontrol.CurrentMonthEndDate.Year
            ' Selects the month whose value matches the current month number as text, e.g. "3" for
            ' March.
            cboMonth.SelectedValue = processcontrol.CurrentMonthEndDate.Month.ToString

        Catch ex As Exception
            ' Rethrown so the Load handler reports the failure through HandleException.
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Collects every failed check into one Rules set instead of stopping at the first, then throws
    ''' a single FormVerificationException. Each rule carries the offending control's Tag.
    ''' </summary>
    Private Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules
        Dim yearGreater As Boolean = False

        ClearHalo()

        Dim yearMsg As String = "Month and Year entered must"

        Try
            If cboMonth.SelectedIndex = -1 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", Me.lblMonth.Text), "", cboMonth.Tag))
            End If
            If nudYear.Text.Trim = String.Empty Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", Me.lblYear.Text), "", nudYear.Tag))
            End If
            ' Required fields by scope: clinic needs clinic and agency, and agency needs agency.
            ' When grantees are enabled for a grantee report, clinic, agency and grantee scopes
            ' also need a grantee.
            ' State and All need no selection.
            If radClinic.Checked = True And cboClinic.SelectedIndex = -1 Then

                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", "Clinic"), "", cboClinic.Tag))
            End If
            If radClinic.Checked = True Or radAgency.Checked = True Then
                If cboAgency.SelectedIndex = -1 Then
                    rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", "Agency"), "", cboAgency.Tag))
                End If
            End If
            ' The grantee check uses the live business rule, not the cached mIncludeGrantees
            ' value, and applies only to grantee reports.
            If BusinessRules.GetIncludeGranteesEnabled() = True AndAlso IsGranteeReport Then
                If radClinic.Checked = True OrElse radAgency.Checked = True OrElse radGrantee.Checked = True Then
                    If cboGrantee.SelectedIndex = -1 Then
                        rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", "Grantee"), "", cboGrantee.Tag))
                    End If
                End If
            End If

            If nudYear.Text.Trim <> "" Then
                If cboMonth.SelectedIndex <> -1 Then
                    ' Builds a "month/01/year" string such as "4/01/2024" for CDate and compares
                    ' the last day of that month with the last day of the current month. In March
                    ' 2024, choosing April 2024 gives 30 April, which is later than 31 March and
                    ' adds an error.
                    Dim tempReportDate As Date = GetLastDayOfMonth(CDate(cboMonth.SelectedValue.ToString.Trim & "/01/" & nudYear.Value))
                    If tempReportDate > GetLastDayOfMonth(CDate(Now.Month.ToString + "/01/" + Now.Year.ToString)) Then
                        rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        mResourceManager.GetString(10469).Replace("The Year must be less than or equal to the current year", "The Month/Year selected must be less than or equal to the current month/year"), _
                        "", nudYear.Tag)
                    End If
                End If

            End If

        Catch ex As Exception
            ' Any exception during the checks, such as a date that fails to convert, becomes an
            ' error rule, so the caller still receives a FormVerificationException.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Throwing from Finally guarantees that both collected rules and caught exceptions
            ' leave Verify as one verification exception.
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reads the grantee XML from the service, lets CheckForException inspect it first, and binds
    ''' the dataset's first table. The selection handler is detached during binding so no agency
    ''' load runs, and the Finally reattaches it.
    ''' </summary>
    Private Sub LoadGrantee()
        RemoveHandler cboGrantee.SelectedIndexChanged, AddressOf cboGrantee_SelectedIndexChanged
        Dim grantee As New WIC.Utilities.Grantee(New WIC.Utilities.dsGrantee)
        Try
            Dim xmlData As String = WIC.ServiceAgents.ServiceInstance.SystemServices.GetGrantee()
            Dim sr As IO.StringReader
            Dim dsTranslator As WIC.Common.DataSetTranslator = New WIC.Common.DataSetTranslator
            dsTranslator.CheckForException(xmlData)
            sr = New IO.StringReader(xmlData)
            grantee.DataSet = New WIC.Utilities.dsGrantee
            grantee.DataSet.ReadXml(sr)
            If grantee.DataSet.Tables(0).Rows.Count > 0 Then
                cboGrantee.BindingContext = New System.Windows.Forms.BindingContext
                cboGrantee.DataSource = grantee.DataSet.Tables(0)
                cboGrantee.DisplayMember = "NAME"
                cboGrantee.ValueMember = "GranteeID"
                cboGrantee.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            AddHandler cboGrantee.SelectedIndexChanged, AddressOf cboGrantee_SelectedIndexChanged
            grantee = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Names of up to 20 characters are returned unchanged. Longer names get a line break at a
    ''' space near the middle, or at the middle itself when no space is near.
    ''' </summary>
    Private Function Split2Lines(ByVal sInput As String) As String
        Dim sSplit2Lines As String = sInput
        If sInput.Length > 20 Then
            Dim nSplitIdx As Integer
            Dim nSpacePos As Integer = -1
            ' CInt rounds half to even: a length of 25 gives 12, and a length of 27 gives 14.
            nSplitIdx = CInt(sInput.Length / 2)
            ' Checks up to three characters each side of the middle; a later match overwrites an
            ' earlier one and the left side wins at equal distance, so the farthest space within
            ' range is used.
            For i As Integer = 0 To 3
                If sInput.Substring(nSplitIdx + i, 1) = " " Then nSpacePos = nSplitIdx + i
                If sInput.Substring(nSplitIdx - i, 1) = " " Then nSpacePos = nSplitIdx - i
            Next
            ' For example, "Northern Regional Health" (24 characters) has no space within three
            ' characters of index 12, so it becomes "Northern Reg" and "ional Health"; when a
            ' space is found, it is dropped at the break.
            If nSpacePos = -1 Then
                sSplit2Lines = sInput.Substring(0, nSplitIdx) & vbCrLf & sInput.Substring(nSplitIdx)
            Else
                sSplit2Lines = sInput.Substring(0, nSpacePos) & vbCrLf & sInput.Substring(nSpacePos + 1)
            End If
        End If
        Return sSplit2Lines
    End Function

End Class
