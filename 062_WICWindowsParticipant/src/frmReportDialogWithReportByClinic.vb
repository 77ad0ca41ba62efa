#Region "  Imports  "

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Reporting
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.ServiceAgents

#End Region

Public Class frmReportDialogWithReportByClinic

#Region "  Private Member Variables  "

    'Jira 573 - UAT 585: EBT printing by Grantee
    Private mIncludeGrantees As Boolean = BusinessRules.GetIncludeGranteesEnabled

    Private mStaffMemberName As New System.Text.StringBuilder

    Private mResource As ResourceManager = New ResourceManager

    Private mReportManager As WIC.Windows.Reporting.ReportManager = New WIC.Windows.Reporting.ReportManager

    ''' <summary>
    ''' Zero means no month was preset, so LoadMonth picks one from the process-control date;
    ''' btnOK_Click overwrites it with the confirmed month.
    ''' </summary>
    Private mSelectedMonth As Integer = 0
    Private mSelectedYear As Integer = 0
    Private mReportType As StateOfficeReportEnum
    Private mAgencyId As String = ""
    Private mClinicId As String = ""
    Private mGranteeId As String = ""
    Private mOutputDestination As WIC.Reporting.OutputDestination
    ''' <summary>
    ''' Any value other than Monthly makes LoadMonth offer only the two months whose ExternalID is 3
    ''' or 9.
    ''' </summary>
    Private mMonthFrequency As MonthFrequencyEnum = MonthFrequencyEnum.SemiAnnually
    Private mStateOfficeReportType As WIC.Participant.ClinicReportTypeEnum
    ''' <summary>
    ''' Grantee controls and grantee-based agency loading are used only when this is True and the
    ''' grantee business rule is still on after Initialize has checked the grantee data.
    ''' </summary>
    Private mIsGranteeReport As Boolean = False
    ''' <summary>
    ''' True swaps the single clinic combo for the multi-select list box; Initialize, the radio
    ''' handlers, cboAgency_SelectedIndexChanged and btnOK_Click all branch on it.
    ''' </summary>
    Private mAllowMoreThanOneClinic As Boolean = False
    Private mIgnoreAllOption As Boolean = False
    ''' <summary>
    ''' Chooses which year check Verify applies: False compares the year with the calendar year,
    ''' True compares the month end with the process-control date.
    ''' </summary>
    Private mLessThanOrEqualPCCurrentYear As Boolean = False
    ''' <summary>
    ''' Filled by Initialize from the process-control record, so a value set through the property
    ''' before the form loads is replaced.
    ''' </summary>
    Private mProcssControlCurrentDate As DateTime
    Private mShowExcelOption As Boolean = False
    Private mShowSpreadsheetOption As Boolean = False
    Private mReportData As New DataSet
#End Region

#Region "  Constructors  "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "  Properties  "

    Public Property SelectedYear() As Integer
        Get
            Return mSelectedYear
        End Get
        Set(ByVal Value As Integer)
            mSelectedYear = Value
        End Set
    End Property

    Public Property SelectedMonth() As Integer
        Get
            Return mSelectedMonth
        End Get
        Set(ByVal Value As Integer)
            mSelectedMonth = Value
        End Set
    End Property

    Public Property ReportType() As StateOfficeReportEnum
        Get
            Return mReportType
        End Get
        Set(ByVal Value As StateOfficeReportEnum)
            mReportType = Value
        End Set
    End Property

    ''' <summary>
    ''' Read live from the destination control, so a destination forced by UpdateDestination is what
    ''' the caller sees after the dialog closes.
    ''' </summary>
    Public ReadOnly Property OutputDestination() As WIC.Reporting.OutputDestination
        Get
            Return CtlReportDestination.OutputDestination
        End Get
    End Property

    ''' <summary>
    ''' Set before loading to preselect an agency; once OK succeeds it holds the agency combo's
    ''' selected value.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    ''' <summary>
    ''' Set before loading to preselect a clinic in single-clinic mode. After OK it holds the
    ''' combo's value, or in multi-clinic mode a comma-separated list of the selected ServiceSiteID
    ''' values, such as "101,205".
    ''' </summary>
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    ''' <summary>
    ''' Updated on OK only when the grantee combo is visible; otherwise the preset value is kept.
    ''' </summary>
    Public Property GranteeId() As String
        Get
            Return mGranteeId
        End Get
        Set(ByVal Value As String)
            mGranteeId = Value
        End Set
    End Property

    ''' <summary>
    ''' Only takes effect when grantees are enabled; then Initialize loads grantees instead of
    ''' agencies and shows the grantee option.
    ''' </summary>
    Public Property IsGranteeReport() As Boolean
        Get
            Return mIsGranteeReport
        End Get
        Set(ByVal Value As Boolean)
            mIsGranteeReport = Value
        End Set
    End Property

    Public Property AllowMoreThanOneClinic() As Boolean
        Get
            Return mAllowMoreThanOneClinic
        End Get
        Set(ByVal Value As Boolean)
            mAllowMoreThanOneClinic = Value
        End Set
    End Property

    ''' <summary>
    ''' When True, Initialize hides and disables the All grouping option.
    ''' </summary>
    Public Property IgnoreAllOption() As Boolean
        Get
            Return mIgnoreAllOption
        End Get
        Set(ByVal Value As Boolean)
            mIgnoreAllOption = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting either option to True clears the other, so at most one is True when the Load handler
    ''' picks the label for the extra save option or hides it.
    ''' </summary>
    Public Property ShowExcelOption() As Boolean
        Get
            Return mShowExcelOption
        End Get
        Set(ByVal value As Boolean)
            mShowExcelOption = value
            If value = True Then mShowSpreadsheetOption = False
        End Set
    End Property

    Public Property ShowSpreadsheetOption() As Boolean
        Get
            Return mShowSpreadsheetOption
        End Get
        Set(ByVal value As Boolean)
            mShowSpreadsheetOption = value
            If value = True Then mShowExcelOption = False
        End Set
    End Property

    ''' <summary>
    ''' Sets the help keyword for the dialog itself.
    ''' </summary>
    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            Me.HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The value is appended directly to the application base directory, so it is a path
            ' relative to that directory.
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads, since LoadMonth reads it during Initialize.
    ''' </summary>
    Public WriteOnly Property MonthFrequency() As MonthFrequencyEnum
        Set(ByVal Value As MonthFrequencyEnum)
            mMonthFrequency = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts from the business rule, but Initialize turns it off when the grantee data from the
    ''' service is too short, so read it after the form has loaded.
    ''' </summary>
    Public ReadOnly Property GranteesAreUsed() As Boolean
        Get
            Return mIncludeGrantees
        End Get
    End Property

    Public Property StateOfficeReportType() As WIC.Participant.ClinicReportTypeEnum
        Get
            Return mStateOfficeReportType
        End Get
        Set(ByVal value As WIC.Participant.ClinicReportTypeEnum)
            mStateOfficeReportType = value
        End Set
    End Property

    ''' <summary>
    ''' Selects the process-control month-end check in Verify instead of the calendar-year check.
    ''' </summary>
    Public Property LessThanOrEqualPCCurrentYear() As Boolean
        Get
            Return mLessThanOrEqualPCCurrentYear
        End Get
        Set(ByVal value As Boolean)
            mLessThanOrEqualPCCurrentYear = value
        End Set
    End Property

    Public Property ProcssControlCurrentDate() As DateTime
        Get
            Return mProcssControlCurrentDate
        End Get
        Set(ByVal value As DateTime)
            mProcssControlCurrentDate = value
        End Set
    End Property
#End Region

#Region "  Public Property  "

    Public Property ReportData() As DataSet
        Get
            Return mReportData
        End Get
        Set(ByVal Value As DataSet)
            mReportData = Value
        End Set
    End Property

#End Region

#Region "    Private Methods    "

    ''' <summary>
    ''' Called once from the Load handler. It fixes the process-control date first, since LoadMonth
    ''' and the year default depend on it, then loads grantees or agencies, lays out the clinic
    ''' selector, applies the preset agency and clinic, and spaces the grouping radio buttons.
    ''' </summary>
    Private Sub Initialize()
        Try
            ' Setting Checked from code does not raise the Click event, so rdoClinic_Click does
            ' not run here and the report type is set explicitly further down.
            rdoClinic.Checked = True

            Dim p As ProcessControl = New ProcessControl
            Dim t As Translator = New Translator()
            ' The process-control XML from the system service is translated into the
            ' ProcessControl object, whose CurrentMonthEndDate drives the default month and year.
            t.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo(), CType(p, DRALENIA.BPDS.BusinessObject))

            mProcssControlCurrentDate = p.CurrentMonthEndDate
            LoadMonth()
            nudYear.Value = mProcssControlCurrentDate.Year
            ' The default month can lie after the process-control month. For example, with a month
            ' end in February the semi-annual default is month 9, and 9 > 2 moves the year back by
            ' one so the selected period is not in the future.
            If cboMonth.SelectedValue > Me.mProcssControlCurrentDate.Month Then
                nudYear.Value = nudYear.Value - 1
            End If

            ' Check whether Grantees are enabled in 99
            'Jira 573 - UAT 585: EBT printing by Grantee
            Dim GranteeXML As String = WIC.ServiceAgents.ServiceInstance.SystemServices.GetGrantee()
            ' Grantee XML shorter than 60 characters is treated as holding no grantees, which
            ' turns grantee handling off for this dialog.
            If (mIncludeGrantees = True) And (GranteeXML.Length < 60) Then
                mIncludeGrantees = False
            End If

            ' Only one of the two lists is loaded: grantee mode fills the grantee combo and leaves
            ' the agency combo empty until a grantee is chosen.
            If (mIncludeGrantees = True) And (IsGranteeReport = True) Then
                LoadGrantee()
            Else
                LoadAgency()
            End If

            If AllowMoreThanOneClinic = False Then
                cboClinic.Visible = True
                cboClinic.Enabled = True
                lbClinics.Visible = False
                lbClinics.Enabled = False
                ' The clinic combo has no items yet at this point, so this selection only matters
                ' once an agency has loaded clinics; the preset is applied again further down for
                ' that reason.
                If mClinicId.Length > 0 Then
                    cboClinic.SelectedValue = mClinicId
                End If

            Else
                ' In multi-clinic mode the list box takes the combo's place and is 100 pixels
                ' taller; the form, the group box and the controls below all grow or move by the
                ' same 100 pixels so nothing overlaps.
                cboClinic.Visible = False
                cboClinic.Enabled = False
                lbClinics.Visible = True
                lbClinics.Enabled = True
                Me.Height = Me.Height + 100
                grpAgency.Height = grpAgency.Height + 100
                With lbClinics
                    .Left = cboClinic.Left
                    .Top = cboClinic.Top
                    .Width = cboClinic.Width
                    .Height = cboClinic.Height + 100
                End With
                CtlReportDestination.Top = CtlReportDestination.Top + 100
                btnOK.Top = btnOK.Top + 100
                btnCancel.Top = btnCancel.Top + 100
                ' Moving the form up by half the added height keeps it roughly where it was on
                ' screen.
                Me.Top = Me.Top - 50
            End If

            ' Selecting the preset agency raises cboAgency_SelectedIndexChanged, which loads that
            ' agency's clinics, so the preset clinic can only be selected after this line.
            If mAgencyId.Length > 0 Then
                cboAgency.SelectedValue = mAgencyId
                If AllowMoreThanOneClinic = False AndAlso mClinicId.Length > 0 Then
                    cboClinic.SelectedValue = mClinicId
                End If
            End If

            mReportType = StateOfficeReportEnum.ByClinic

            'Jira 573 - UAT 585: EBT printing by Grantee
            If (mIncludeGrantees = True) And (IsGranteeReport = True) Then
                rdoGrantee.Visible = True
                cboGrantee.Visible = True
                lblGrantee.Visible = True
                ' The label shows at most the first 50 characters of the grantee name, while the
                ' radio button shows the full name split over two lines by Split2Lines.
                lblGrantee.Text = Strings.Left(BusinessRules.GetGranteesName(), 50)
                rdoGrantee.Text = Split2Lines(BusinessRules.GetGranteesName())
                If (rdoGrantee.Text = "") Then
                    rdoGrantee.Text = "BusinessRule GranteeName Blank"
                End If
            Else
                rdoGrantee.Visible = False
                cboGrantee.Visible = False
                lblGrantee.Visible = False
            End If
            ' Hiding the All option also keeps SpaceControlsEvenly from leaving room for it.
            If IgnoreAllOption = True Then
                rdoAll.Visible = False
                rdoAll.Enabled = False
            End If

            ' Runs last because the grantee option's visibility is decided above and only visible
            ' controls are spaced.
            SpaceControlsEvenly(grpReportBy)
        Catch exp As Exception
            Throw exp
        End Try
    End Sub

    ''' <summary>
    ''' Returns the input unchanged when it has 20 characters or fewer; longer text is broken into
    ''' two lines near its middle, at a space when one lies within three characters of the midpoint.
    ''' </summary>
    Private Function Split2Lines(ByVal sInput As String) As String
        Dim iSplit As Integer
        Dim iSpace As Integer = -1
        Dim i As Integer

        Split2Lines = sInput

        If sInput.Length > 20 Then
            ' CInt rounds half to even, so a 25-character name gives 12.5, which rounds to 12.
            iSplit = CInt(sInput.Length / 2)
            ' Offsets are checked in the order +0, -0, +1, -1 and so on up to 3, and each later
            ' match overwrites the earlier one. With a midpoint of 12 and spaces at 11 and 14, the
            ' space at 14 wins because offset 2 is checked after offset 1.
            For i = 0 To 3
                If sInput.Substring(iSplit + i, 1) = " " Then
                    iSpace = iSplit + i
                End If
                If sInput.Substring(iSplit - i, 1) = " " Then
                    iSpace = iSplit - i
                End If
            Next
            ' With no nearby space the text is broken at the midpoint itself and no character is
            ' dropped; with a space, that space is replaced by the line break.
            If iSpace = -1 Then
                Split2Lines = sInput.Substring(0, iSplit) & vbCrLf & sInput.Substring(iSplit)
            Else
                Split2Lines = sInput.Substring(0, iSpace) & vbCrLf & sInput.Substring(iSpace + 1)
            End If
        End If
    End Function

    ''' <summary>
    ''' Lays out the visible child controls of the given container in one row, in their current
    ''' left-to-right order, with equal gaps before, between and after them, and centres each one
    ''' vertically.
    ''' </summary>
    Private Sub SpaceControlsEvenly(ByVal RootCtl As Control)
        Dim space As Integer
        Dim index As Integer
        Dim VisibleCount As Integer = 0
        Dim TotalVisibleWidth As Integer = 0
        Dim ctl As Control
        Dim list As New SortedList(Of Integer, Control)
        Dim ctlOfList As Control


        ' Sort Visible Controls in List
        For Each ctl In RootCtl.Controls
            If ctl.Visible = True Then
                VisibleCount += 1
                TotalVisibleWidth = TotalVisibleWidth + ctl.Width
                ' The list is keyed by Left, which fixes the order; two visible controls with the
                ' same Left make Add throw.
                list.Add(ctl.Left, ctl)
            End If
        Next

        ' Calc space
        space = CInt((RootCtl.Width - TotalVisibleWidth) / (VisibleCount + 1))


        ' Set Left for each Control in List
        index = 0
        For Each ctlOfList In list.Values
            index = index + space
            ctlOfList.Left = index
            index = index + ctlOfList.Width
            ctlOfList.Top = CInt((RootCtl.Height - ctlOfList.Height) / 2)
        Next
    End Sub

    ''' <summary>
    ''' Binds the month combo to the month dictionary, all twelve months for Monthly frequency and
    ''' otherwise only months 3 and 9, then selects the preset month or one derived from the
    ''' process-control date.
    ''' </summary>
    Private Sub LoadMonth()
        Dim listMonth As DictionaryListItems
        Dim listSeasonalMonth As New DictionaryListItems
        Dim monthFilters As New Filters

        Try
            listMonth = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Months, False, False)
            If mMonthFrequency = MonthFrequencyEnum.Monthly Then
                listSeasonalMonth = listMonth
            Else
                ' The first filter uses And and the second Or, so the search keeps months whose
                ' ExternalID is 3 or 9.
                monthFilters.Add(New Filter("ExternalID", OperatorType.Equal, "3"), ComparerType.And)
                monthFilters.Add(New Filter("ExternalID", OperatorType.Equal, "9"), ComparerType.Or)
                listSeasonalMonth = listMonth.Search(monthFilters)
            End If

            ' In the monthly case this list is the one bound below, so the sort orders the combo's
            ' months.
            listMonth.Sort("SortValue", SortDirection.Ascending)

            With cboMonth
                ' A fresh BindingContext gives the combo its own currency manager, so its
                ' selection is not shared with other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = listSeasonalMonth
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With

            If mSelectedMonth > 0 Then
                ' SelectedValue is matched against the ExternalID values as text, which is why the
                ' month number is converted to a string.
                cboMonth.SelectedValue = CType(mSelectedMonth, String)
            Else
                If mMonthFrequency = MonthFrequencyEnum.Monthly Then
                    cboMonth.SelectedValue = CType(mProcssControlCurrentDate.Month, String)
                Else
                    ' Picks 3 for months 3 to 8 and 9 for months 9 to 2. For May: (5 + 9) Mod 12 =
                    ' 2, 2 \ 6 = 0, 0 * 6 + 3 = 3. For October: (10 + 9) Mod 12 = 7, 7 \ 6 = 1, 1
                    ' * 6 + 3 = 9.
                    cboMonth.SelectedValue = CType((((mProcssControlCurrentDate.Month + 9) Mod 12) \ 6) * 6 + 3, String)
                End If
            End If
        Catch exp As Exception
            Throw exp
        Finally
            listMonth = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills the agency combo with every agency whose HIDDENAGENCY value is "N", sorted by name and
    ''' with nothing selected; with no agencies the combo is left unbound.
    ''' </summary>
    Private Sub LoadAgency()
        Dim agencyItems As WIC.Utilities.Agencies = New WIC.Utilities.Agencies
        Dim agencyFilters As Filters
        Dim data As LocalReferenceData
        Dim agencyList As Agencies

        ' The handler is detached while binding so that filling the combo does not load clinics;
        ' Finally reattaches it even when loading fails, since later agency selections depend on
        ' it.
        RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
        Try
            data = New LocalReferenceData
            agencyList = New Agencies
            agencyFilters = New Filters
            agencyFilters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.And)
            data.GetData(LocalReferenceData.TableEnum.Agency, WIC.Utilities.Mapping.AgencyMapping.GetMappings, agencyList, agencyFilters, False)
            agencyItems = agencyList
            data = Nothing
            agencyFilters = Nothing

            If agencyItems.Count > 0 Then
                agencyItems.Sort("Name", SortDirection.Ascending)
                With cboAgency
                    .BindingContext = New BindingContext
                    .DataSource = agencyItems
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                End With
                cboAgency.SelectedIndex = -1
            End If
        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
            agencyItems = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the grantee-to-clinic records from the system service, translated from XML; failures
    ''' go to the caller.
    ''' </summary>
    Private Function LoadGranteeClinics() As GranteeClinics
        Dim trans As Translator
        Try
            Dim clinics As New GranteeClinics()
            Dim GranteeClinicsXml As String = String.Empty
            GranteeClinicsXml = WIC.ServiceAgents.ServiceInstance.SystemServices.GetAllGranteeClinics()

            trans = New Translator
            trans.fromXML(GranteeClinicsXml, clinics)

            Return clinics
        Catch exp As Exception
            Throw exp
        Finally
            trans = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Overload used after a grantee is picked: it loads the same non-hidden agencies as
    ''' LoadAgency, then keeps only those that have at least one clinic with the given grantee ID.
    ''' </summary>
    Private Sub LoadAgency(ByVal GranteeID As Integer)
        Dim agencyItems As WIC.Utilities.Agencies
        Dim aList As New List(Of Integer)
        Dim clinics As GranteeClinics = LoadGranteeClinics()
        ' Each agency ID is added once per matching clinic, so the list can hold duplicates; that
        ' only affects the Contains lookups below.
        For Each clinic As GranteeClinic In clinics
            If clinic.GranteeID = GranteeID Then
                aList.Add(CInt(clinic.AgencyID))
            End If
        Next

        agencyItems = New WIC.Utilities.Agencies()
        RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
        Try
            Dim data As LocalReferenceData = New LocalReferenceData
            Dim agencyList As Agencies = New Agencies
            Dim agencyFilters As Filters = New Filters

            agencyFilters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.And)
            data.GetData(LocalReferenceData.TableEnum.Agency, WIC.Utilities.Mapping.AgencyMapping.GetMappings, agencyList, agencyFilters, False)

            agencyItems = agencyList

            ' Removing from the end means RemoveAt never shifts an item that has not been checked
            ' yet.
            For i As Integer = agencyItems.Count - 1 To (0) Step (-1)
                If Not aList.Contains(CInt(agencyItems(i).AgencyId)) Then
                    agencyItems.RemoveAt(i)
                End If
            Next

            data = Nothing
            agencyFilters = Nothing

            If agencyItems.Count > 0 Then
                agencyItems.Sort("Name", SortDirection.Ascending)
                cboAgency.BindingContext = New BindingContext
                cboAgency.DataSource = agencyItems
                cboAgency.DisplayMember = "Name"
                cboAgency.ValueMember = "AgencyId"
            Else
                ' With no matching agencies the previous grantee's agencies are cleared from the
                ' combo, so they cannot stay selectable.
                cboAgency.DataSource = Nothing
                cboAgency.Items.Clear()
            End If
            ' Leaving no agency selected means no clinics load until the user picks one.
            cboAgency.SelectedIndex = -1
        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
            agencyItems = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grantee combo from the grantee XML through the typed grantee DataSet, showing NAME
    ''' and returning GranteeID, with no initial selection; the selection handler is detached while
    ''' binding and reattached in Finally.
    ''' </summary>
    Private Sub LoadGrantee()
        RemoveHandler cboGrantee.SelectedIndexChanged, AddressOf cboGrantee_SelectedIndexChanged
        Dim oGranteeCol As WIC.Utilities.Grantee = New WIC.Utilities.Grantee(New WIC.Utilities.dsGrantee())
        Try
            Dim strgrantee As String = WIC.ServiceAgents.ServiceInstance.SystemServices.GetGrantee()

            'Ensure string is Well formed XML
            Dim _dataTranslator As DataSetTranslator = New DataSetTranslator()
            ' Failures reported in the returned text are raised here, before any parsing, and end
            ' up in HandleException.
            _dataTranslator.CheckForException(strgrantee)

            Dim sr As System.IO.StringReader = New System.IO.StringReader(strgrantee)

            oGranteeCol.DataSet = New WIC.Utilities.dsGrantee()

            oGranteeCol.DataSet.ReadXml(sr)

            ' Only the first table of the DataSet is bound; with no rows the combo keeps its
            ' previous contents.
            If oGranteeCol.DataSet.Tables(0).Rows.Count > 0 Then

                cboGrantee.BindingContext = New BindingContext
                cboGrantee.DataSource = oGranteeCol.DataSet.Tables(0)
                cboGrantee.DisplayMember = "NAME"
                cboGrantee.ValueMember = "GranteeID"
                cboGrantee.SelectedIndex = -1
            End If
        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            AddHandler cboGrantee.SelectedIndexChanged, AddressOf cboGrantee_SelectedIndexChanged
            oGranteeCol = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' With All chosen, on-screen display and printing are disabled and Save as PDF is clicked; any
    ''' other grouping re-enables them and clicks on-screen display. PerformClick raises the radio
    ''' button's own Click handling inside the destination control.
    ''' </summary>
    Private Sub UpdateDestination()
        Me.CtlReportDestination.rdoDisplayOnScreen.Enabled = Not rdoAll.Checked
        Me.CtlReportDestination.rdoSendToPrinter.Enabled = Not rdoAll.Checked
        If rdoAll.Checked Then
            Me.CtlReportDestination.rdoSaveAsPDF.PerformClick()
        Else
            Me.CtlReportDestination.rdoDisplayOnScreen.PerformClick()
        End If

    End Sub

#End Region

#Region "  ToolBar State Handler  "

    ''' <summary>
    ''' Every check runs and adds a rule, and Finally throws a single FormVerificationException
    ''' holding all of them, so returning normally means the selection is complete. btnOK_Click
    ''' depends on that to skip storing values when anything fails.
    ''' </summary>
    Public Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules

        Try
            ClearHalo()
            rules.Clear()

            'Jira 573 - UAT 585: EBT printing by Grantee
            If mIncludeGrantees = True AndAlso (cboGrantee.Enabled = True AndAlso (IsGranteeReport = True)) AndAlso cboGrantee.SelectedIndex = -1 Then
                ' A grantee is required only when grantees are in use, this is a grantee report
                ' and the combo is enabled, which rdoState and rdoAll turn off.
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(10041).Replace("{Control Label}", Me.lblGrantee.Text), "", cboGrantee.Tag))
            End If

            ' A missing month is reported here; the process-control check below then hits the same
            ' missing value, and its exception adds a second rule through the Catch.
            If cboMonth.SelectedIndex = -1 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(10041).Replace("{Control Label}", Me.lblMonth.Text), "", cboMonth.Tag))
            End If
            If nudYear.Text = "" Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(10041).Replace("{Control Label}", Me.lblYear.Text), "", nudYear.Tag))
            End If



            If mLessThanOrEqualPCCurrentYear = False Then
                ' This compares with the computer's calendar year, not the process-control date.
                If Me.nudYear.Value > Now.Year Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(10126).Replace("date", "year").Replace("today's", "the current").Replace("entered", ""), _
                       "", nudYear.Tag)
                End If
            End If

            If mLessThanOrEqualPCCurrentYear = True AndAlso nudYear.Text.Trim() <> "" Then
                ' The last day of the chosen month must not fall after the process-control
                ' month end. For example, with that date in month 5, choosing month 6 of the
                ' same year fails. The date is built from the month and year numbers. With no month
                ' selected, the exception raised here becomes an error rule through the Catch below.
                If (WIC.Windows.Common.WindowsFormUtilities.GetLastDayofMonth(New Date(CInt(Me.nudYear.Value), CInt(Me.cboMonth.SelectedValue.ToString.Trim), 1))) > ProcssControlCurrentDate Then
                    rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(5123), "", nudYear.Tag))
                End If
            End If

            ' Disabled selectors are skipped, so grouping by state or by grantee needs no agency
            ' and grouping by agency needs no clinic.
            If cboAgency.Enabled = True AndAlso cboAgency.SelectedIndex = -1 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(10041).Replace("{Control Label}", Me.lblAgency.Text), "", cboAgency.Tag))
            End If

            If cboClinic.Enabled = True AndAlso cboClinic.SelectedIndex = -1 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(10041).Replace("{Control Label}", Me.lblClinic.Text), "", cboClinic.Tag))
            End If

            ' In multi-clinic mode at least one list entry must be selected while the list is
            ' enabled.
            If lbClinics.Enabled = True AndAlso lbClinics.SelectedIndices.Count = 0 Then
                rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(10041).Replace("{Control Label}", Me.lblClinic.Text), "", lbClinics.Tag))
            End If

        Catch ex As Exception
            ' Any unexpected error during checking is reported as one more error rule instead of
            ' escaping on its own.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
        End Try
    End Sub
#End Region

#Region "  Event Handlers  "

    ''' <summary>
    ''' Chooses the label for the extra save option before Initialize runs; any failure during
    ''' loading goes to HandleException and the dialog still opens.
    ''' </summary>
    Private Sub frmReportDialogWithReportByClinic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = mResource.GetIcon(4042)
            ' ShowExcelOption takes precedence; with neither option set the extra save option is
            ' hidden.
            If ShowExcelOption Then
                CtlReportDestination.rdoSaveasExcel.Text = "Save as Excel"
            ElseIf ShowSpreadsheetOption Then
                CtlReportDestination.rdoSaveasExcel.Text = "Save as Spreadsheet"
                CtlReportDestination.rdoSaveasExcel.Width += 40
            Else
                CtlReportDestination.rdoSaveasExcel.Visible = False
            End If
            Initialize()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Verify throws when anything is missing, which skips straight to HandleException, so the
    ''' fields are only updated and the dialog only closed once every check has passed.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            mAgencyId = cboAgency.SelectedValue
            mSelectedMonth = cboMonth.SelectedValue
            mSelectedYear = nudYear.Value
            ' Which clinic selector is used follows AllowMoreThanOneClinic, since Initialize shows
            ' only one of the two.
            If cboClinic.Visible = True Then
                mClinicId = cboClinic.SelectedValue
            Else
                mClinicId = ""
                ' Each selected ID gets a leading comma that is cut off afterwards: selecting
                ' sites 101 and 205 builds ",101,205", which becomes "101,205". With nothing
                ' selected the value stays empty.
                For ind As Int16 = 0 To lbClinics.SelectedItems.Count - 1
                    mClinicId = mClinicId + "," + lbClinics.SelectedItems(ind).ServiceSiteID.ToString
                Next
                If lbClinics.SelectedItems.Count > 0 Then
                    mClinicId = mClinicId.Substring(1)
                End If
            End If
            If cboGrantee.Visible = True Then
                mGranteeId = cboGrantee.SelectedValue
            End If
            ' Setting DialogResult closes the modally shown form and hands this result to the
            ' caller.
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            mReportManager = Nothing
            mStaffMemberName = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Closes without changing AgencyId, ClinicId or the other fields.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            mReportManager = Nothing
            mStaffMemberName = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Clinic grouping enables the clinic selector, clears its selection and enables the agency and
    ''' grantee combos; each grouping handler ends by calling UpdateDestination to match the output
    ''' options.
    ''' </summary>
    Private Sub rdoClinic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoClinic.Click
        mReportType = WIC.Common.StateOfficeReportEnum.ByClinic
        If AllowMoreThanOneClinic = True Then
            lbClinics.Enabled = True
            lbClinics.SelectedItems.Clear()
            lbClinics.BackColor = System.Drawing.SystemColors.Window
            lbClinics.Refresh()
        Else
            cboClinic.Enabled = True
            cboClinic.SelectedIndex = -1
            cboClinic.SelectedIndex = -1
        End If
        cboAgency.Enabled = True
        cboGrantee.Enabled = True
        ' Clearing the agency raises cboAgency_SelectedIndexChanged, which returns at once for -1,
        ' so the clinics already loaded stay in the selector until another agency is picked.
        cboAgency.SelectedIndex = -1
        cboGrantee.SelectedIndex = -1
        cboAgency.SelectedIndex = -1
        cboGrantee.SelectedIndex = -1
        UpdateDestination()


    End Sub

    ''' <summary>
    ''' Agency grouping disables and clears the clinic selector and shows the list box greyed;
    ''' agency and grantee stay enabled.
    ''' </summary>
    Private Sub rdoAgency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAgency.Click
        mReportType = WIC.Common.StateOfficeReportEnum.ByAgency
        If AllowMoreThanOneClinic = True Then
            lbClinics.Enabled = False
            lbClinics.BackColor = System.Drawing.SystemColors.Control
            lbClinics.SelectedItems.Clear()
            lbClinics.Refresh()
        Else
            cboClinic.Enabled = False
            cboClinic.SelectedIndex = -1
            cboClinic.SelectedIndex = -1
        End If
        cboAgency.SelectedIndex = -1
        cboAgency.SelectedIndex = -1
        cboGrantee.SelectedIndex = -1
        cboAgency.Enabled = True
        cboGrantee.Enabled = True
        UpdateDestination()
    End Sub

    ''' <summary>
    ''' Grantee grouping disables both the clinic selector and the agency combo, so Verify only asks
    ''' for the grantee, month and year.
    ''' </summary>
    Private Sub rdoGrantee_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rdoGrantee.Click
        mReportType = WIC.Common.StateOfficeReportEnum.ByGrantee
        If AllowMoreThanOneClinic = True Then
            lbClinics.Enabled = False
            lbClinics.SelectedItems.Clear()
            lbClinics.BackColor = System.Drawing.SystemColors.Control
            lbClinics.Refresh()
        Else
            cboClinic.Enabled = False
            cboClinic.SelectedIndex = -1
            cboClinic.SelectedIndex = -1
        End If

        cboAgency.SelectedIndex = -1
        cboGrantee.SelectedIndex = -1
        cboAgency.SelectedIndex = -1
        cboGrantee.SelectedIndex = -1
        cboAgency.Enabled = False
        cboGrantee.Enabled = True
        UpdateDestination()
    End Sub

    ''' <summary>
    ''' State grouping disables every selector, so Verify only asks for the month and year.
    ''' </summary>
    Private Sub rdoState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoState.Click
        mReportType = WIC.Common.StateOfficeReportEnum.ByState
        If AllowMoreThanOneClinic = True Then
            lbClinics.Enabled = False
            lbClinics.SelectedItems.Clear()
            lbClinics.BackColor = System.Drawing.SystemColors.Control
            lbClinics.Refresh()
        Else
            cboClinic.Enabled = False
            cboClinic.SelectedIndex = -1
            cboClinic.SelectedIndex = -1
        End If

        cboAgency.SelectedIndex = -1
        cboGrantee.SelectedIndex = -1
        cboAgency.SelectedIndex = -1
        cboGrantee.SelectedIndex = -1
        cboAgency.Enabled = False
        cboGrantee.Enabled = False
        UpdateDestination()
    End Sub

    ''' <summary>
    ''' All-staff grouping disables every selector, and UpdateDestination then forces the PDF
    ''' output.
    ''' </summary>
    Private Sub rdoAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAll.Click
        mReportType = WIC.Common.StateOfficeReportEnum.AllStaff
        If AllowMoreThanOneClinic = True Then
            lbClinics.Enabled = False
            lbClinics.SelectedItems.Clear()
            lbClinics.Refresh()
        Else
            cboClinic.Enabled = False
            cboClinic.SelectedIndex = -1
            cboClinic.SelectedIndex = -1
        End If

        cboAgency.SelectedIndex = -1
        cboGrantee.SelectedIndex = -1
        cboAgency.SelectedIndex = -1
        cboGrantee.SelectedIndex = -1
        cboAgency.Enabled = False
        cboGrantee.Enabled = False
        UpdateDestination()
    End Sub

    ''' <summary>
    ''' Reloads the clinic selector with the chosen agency's service sites. It returns at once when
    ''' the selection is cleared, so the radio handlers and the loaders can reset the combo without
    ''' a lookup.
    ''' </summary>
    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged
        If cboAgency.SelectedIndex = -1 Then
            Exit Sub
        End If

        Dim sites As New ServiceSites

        Dim siteFilters As New Filters
        Dim data As LocalReferenceData
        Try

            ' Unbinding first clears the previous agency's clinics even when the new agency has
            ' none.
            If AllowMoreThanOneClinic = True Then
                lbClinics.DataSource = Nothing
            Else
                cboClinic.DataSource = Nothing
            End If

            data = New LocalReferenceData

            siteFilters.Add(New Filter("AgencyId", OperatorType.Equal, cboAgency.SelectedValue), ComparerType.And)
            data.GetData(LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, sites, siteFilters, False)

            data = Nothing
            siteFilters = Nothing

            ' The "(All)" entry gets ID "0" and the list is sorted by ServiceSiteId, placing it
            ' first in the shown list; lbClinics_Click treats index 0 as that entry.
            If AllowMoreThanOneClinic = True Then
                Dim clinicAll As ServiceSite = New ServiceSite
                clinicAll.ServiceSiteId = "0"
                clinicAll.Name = "(All)"
                sites.Add(clinicAll)
                sites.Sort("ServiceSiteId", SortDirection.Ascending)
            End If

            If sites.Count > 0 Then
                'Code change for Elevated Population Project. 
                'In the service site, missing name role location should show id- (masked clinic names)
                Dim sb As System.Text.StringBuilder
                ' Every name except "(All)" is rewritten as "ID - name", so site 12 named "Main"
                ' shows as "12 - Main".
                For Each site As ServiceSite In sites
                    If site.Name <> "(All)" Then
                        sb = New System.Text.StringBuilder()
                        With sb
                            .Append(site.ServiceSiteId)
                            .Append(" - ")
                            .Append(site.Name)
                        End With
                        site.Name = sb.ToString()
                        sb = Nothing
                    End If
                Next
                If AllowMoreThanOneClinic = True Then
                    With lbClinics
                        .BindingContext = New BindingContext
                        .DataSource = sites
                        .ValueMember = "ServiceSiteId"
                        .DisplayMember = "Name"
                    End With
                    lbClinics.SelectedItems.Clear()
                Else
                    With cboClinic
                        .BindingContext = New BindingContext
                        .DataSource = sites
                        .ValueMember = "ServiceSiteId"
                        .DisplayMember = "Name"
                    End With
                    ' No clinic is preselected; Initialize sets the preset clinic after this
                    ' handler has run.
                    cboClinic.SelectedIndex = -1
                End If

            End If

        Catch exp As Exception
            Throw exp
        Finally
            sites = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a grantee reloads the agency combo with only that grantee's agencies, which in turn
    ''' leaves the clinic selector waiting for an agency choice.
    ''' </summary>
    Private Sub cboGrantee_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGrantee.SelectedIndexChanged
        Try
            If cboGrantee.SelectedIndex = -1 Then
                Exit Sub
            End If

            If (mIncludeGrantees = True) AndAlso (IsGranteeReport = True) Then
                LoadAgency(CInt(cboGrantee.SelectedValue))
            End If
        Catch exp As Exception
            HandleException(exp, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the first entry, the "(All)" item added in cboAgency_SelectedIndexChanged,
    ''' deselects it and selects every real clinic instead, so the All entry itself never reaches
    ''' btnOK_Click.
    ''' </summary>
    Private Sub lbClinics_Click(sender As Object, e As EventArgs) Handles lbClinics.Click
        Try
            Dim i As Int16
            ' In a multi-select list SelectedIndex gives the lowest selected index, so this runs
            ' whenever the All entry is among the selection.
            If lbClinics.SelectedIndex = 0 Then
                lbClinics.SetSelected(0, False)
                For i = 1 To lbClinics.Items.Count - 1
                    lbClinics.SetSelected(i, True)
                Next
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Keystrokes are filtered by the shared year validation before they reach the control.
    ''' </summary>
    Private Sub nudYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYear.KeyPress
        WIC.Windows.Common.WindowsFormUtilities.ValidateNumericUpDownYear(nudYear, e)
    End Sub

    ''' <summary>
    ''' Non-numeric text is blanked so that Verify reports the year as missing.
    ''' </summary>
    Private Sub nudYear_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudYear.ValueChanged
        If Not IsNumeric(nudYear.Text) Then
            nudYear.Text = ""
        End If
    End Sub
#End Region
#Region "  Excel Output  "
    ''' <summary>
    ''' Writes the report rows to a new workbook at a path chosen in a save dialog: three header
    ''' rows, a column heading row whose leading columns depend on the checked grouping, one line
    ''' per row with any nonzero count, subtotals per priority and per ethnicity, grand totals and
    ''' an end marker. Rows are grouped only where consecutive rows share the same Ethnicity and
    ''' Prioritystatustext values, so the input order decides the groups.
    ''' </summary>
    Public Sub SaveExcelOutput(ByVal ReportData As DataSet, ByVal reportParameters() As WIC.Reporting.IReportParameter, ByVal reportName As String, ByVal username As String)
        ' Excel starts as soon as the method is entered, before the save dialog; the Finally block
        ' quits it on every exit, including a cancelled dialog.
        Dim excel As New Microsoft.Office.Interop.Excel.Application
        Dim workbook As Microsoft.Office.Interop.Excel.Workbook
        Dim worksheet As Microsoft.Office.Interop.Excel.Worksheet

        Dim row As Integer = 1
        Dim colIndex As Integer = 0
        Dim headerRowStartIndex As Integer = 0
        Dim lastDataRowIndex As String = "A1"
        Dim fileName As String = ""
        Dim cell As Microsoft.Office.Interop.Excel.Range

        Dim GranteeIDCol As Integer = 0
        Dim GranteeNameCol As Integer = 0
        Dim AgencyIDCol As Integer = 0
        Dim AgencyCol As Integer = 0
        Dim ClinicIDColIndex As Integer = 0
        Dim ClinicColIndex As Integer = 0
        Dim ethnicityColIndex As Integer = 0
        Dim priorityColIndex As Integer = 0
        Dim raceEthnicityCodeColIndex As Integer = 0
        Dim InfantColIndex As Integer = 0
        Dim ChildColIndex As Integer = 0
        Dim PregnantColIndex As Integer = 0
        Dim BreastfeedColIndex As Integer = 0
        Dim NonbreastfeedColIndex As Integer = 0
        Dim TotalColIndex As Integer = 0

        ' Totals of the current priority group
        Dim priorityTOTAL As Integer = 0
        Dim FifthTotal As Integer = 0
        Dim Forth2ndColIndex As Integer = 0
        Dim Fifth2ndColIndex As Integer = 0
        Dim sixthColIndex As Integer = 0
        ' Totals of the current ethnicity group
        Dim Prior1TOTAL As Integer = 0
        Dim Prior1Fifth As Integer = 0
        Dim Prior2TOTAL As Integer = 0
        Dim Prior2Fifth As Integer = 0
        Dim Prior3TOTAL As Integer = 0
        ' Grand totals
        Dim Prior4TOTAL As Integer = 0
        Dim Prior4Fifth As Integer = 0
        Dim Prior5TOTAL As Integer = 0
        Dim Prior5Fifth As Integer = 0
        Dim PrioritySixTOTAL As Integer = 0

        Dim excleWorksheets As Microsoft.Office.Interop.Excel.Worksheet


        Try
            Dim outputSettings As WIC.Windows.Reporting.IFileOutputSettings = New WIC.Windows.Reporting.ExcelOutputSettings()
            If outputSettings.ShowSaveDialog() = System.Windows.Forms.DialogResult.OK Then
                fileName = outputSettings.DestinationPath
            Else
                ' Exit Sub inside the Try still runs Finally, so cancelling writes nothing and
                ' closes Excel.
                Exit Sub
            End If

            ' Fails before Excel work starts when the chosen folder does not exist.
            CheckPath(fileName)

            ' An existing file is deleted first so that SaveAs writes a fresh file at that name.
            If System.IO.File.Exists(fileName) Then
                System.IO.File.Delete(fileName)
            End If

            excel.Visible = False
            workbook = excel.Workbooks.Add
            worksheet = DirectCast(workbook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
            With worksheet
                ' The second report parameter becomes the sheet name and is also written in row 3;
                ' Excel rejects sheet names that are too long or hold characters it forbids.
                .Name = reportParameters(1).Value
                .PageSetup.Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape
                .Columns("A:O").AutoFit()
            End With
            ' Row 1 holds the report code, the first parameter and the run date in column 14,
            ' which the header formatting merges with column 15 and aligns right.
            worksheet.Cells(row, 1).Value = "CLD020"
            worksheet.Cells(row, 3).Value = reportParameters(0).Value
            worksheet.Cells(row, 14).Value = String.Concat("Run Date: ", Now.Date.ToString("MM/dd/yyyy"))
            FormatExcelReportHeaderFooterRow(worksheet, row, True, "C, K")
            row += 1
            worksheet.Cells(row, 1).Value = UCase(username)
            worksheet.Cells(row, 3).Value = "Participation by Priority/Category/Ethnicity Group"
            worksheet.Cells(row, 14).Value = String.Concat("Run Time: ", Format(Now(), "T"))
            FormatExcelReportHeaderFooterRow(worksheet, row, True, "C, K")

            row += 1
            headerRowStartIndex = row
            worksheet.Cells(row, 1).Value = ""
            worksheet.Cells(row, 6).Value = reportParameters(1).Value
            FormatExcelReportHeaderFooterRow(worksheet, row, True, "C, K")

            ' One blank row is left, so the column headings land on row 5.
            row += 2

            ' Columns are numbered in the order written. Clinic grouping with grantees gives
            ' Grantee ID 1 to Clinic Name 6 and the nine fixed columns 7 to 15 (A to O); agency
            ' grouping without grantees gives 2 + 9 = 11 columns; state and all-staff groupings
            ' start with Ethnicity in column 1.
            With worksheet
                colIndex = 0
                If rdoAgency.Checked = True Then
                    If mIncludeGrantees Then
                        colIndex += 1
                        GranteeIDCol = colIndex
                        .Cells(row, GranteeIDCol).Value = "Grantee ID"
                        colIndex += 1
                        GranteeNameCol = colIndex
                        .Cells(row, GranteeNameCol).Value = "Grantee Name"
                    End If
                    colIndex += 1
                    AgencyIDCol = colIndex
                    .Cells(row, AgencyIDCol).Value = "Agency ID"
                    colIndex += 1
                    AgencyCol = colIndex
                    .Cells(row, AgencyCol).Value = "Agency Name"
                ElseIf rdoClinic.Checked = True Then
                    If mIncludeGrantees Then
                        colIndex += 1
                        GranteeIDCol = colIndex
                        .Cells(row, GranteeIDCol).Value = "Grantee ID"
                        colIndex += 1
                        GranteeNameCol = colIndex
                        .Cells(row, GranteeNameCol).Value = "Grantee Name"
                    End If

                    colIndex += 1
                    AgencyIDCol = colIndex
                    .Cells(row, AgencyIDCol).Value = "Agency ID"
                    colIndex += 1
                    AgencyCol = colIndex
                    .Cells(row, AgencyCol).Value = "Agency Name"
                    colIndex += 1
                    ClinicIDColIndex = colIndex
                    .Cells(row, ClinicIDColIndex).Value = "Clinic ID"
                    colIndex += 1
                    ClinicColIndex = colIndex
                    .Cells(row, ClinicColIndex).Value = "Clinic Name"
                ElseIf rdoGrantee.Checked = True Then
                    colIndex += 1
                    GranteeIDCol = colIndex
                    .Cells(row, GranteeIDCol).Value = "Grantee ID"
                    colIndex += 1
                    GranteeNameCol = colIndex
                    .Cells(row, GranteeNameCol).Value = "Grantee Name"
                End If
                colIndex += 1
                ethnicityColIndex = colIndex
                .Cells(row, ethnicityColIndex).Value = "Ethnicity"
                colIndex += 1
                priorityColIndex = colIndex
                .Cells(row, priorityColIndex).Value = "Priority"
                colIndex += 1
                raceEthnicityCodeColIndex = colIndex
                .Cells(row, raceEthnicityCodeColIndex).Value = "Race/Ethnicity Code"
                colIndex += 1
                InfantColIndex = colIndex
                .Cells(row, InfantColIndex).Value = "Infants"
                colIndex += 1
                ChildColIndex = colIndex
                .Cells(row, ChildColIndex).Value = "Children"
                colIndex += 1
                PregnantColIndex = colIndex
                .Cells(row, PregnantColIndex).Value = "Pregnant"
                colIndex += 1
                BreastfeedColIndex = colIndex
                .Cells(row, BreastfeedColIndex).Value = "Breastfeeding"
                colIndex += 1
                NonbreastfeedColIndex = colIndex
                .Cells(row, NonbreastfeedColIndex).Value = "Non-breastfeeding"
                colIndex += 1
                TotalColIndex = colIndex
                .Cells(row, TotalColIndex).Value = "Total"
            End With

            With worksheet.Range(String.Concat("A", CStr(row)), String.Concat("O", CStr(row)))
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            End With

            ' Selecting the first data row (row 6) before freezing panes keeps the header rows and
            ' column headings on screen while scrolling.
            row += 1
            With worksheet
                .Rows(row).Select()
                .Application.ActiveWindow.FreezePanes = True
            End With
            ' With no rows only the headings are saved; the totals, the end marker and the sheet
            ' removal are all skipped.
            If (ReportData.Tables(0).Rows.Count > 0) Then
                lastDataRowIndex = String.Concat("A", CStr(row))
                Dim dr As DataRow
                Dim pastPriority As String = String.Empty
                Dim pastEthnicity As String = String.Empty

                Dim dictEthnicities As New Hashtable
                ' When no ethnicity list is available the descriptions stay empty; a code missing
                ' from the table also gives an empty cell, since a Hashtable returns Nothing for
                ' an unknown key.
                dictEthnicities = LoadEthinicityDescription()
                Dim ethnicityDescription As String = String.Empty
                For index As Integer = 0 To ReportData.Tables(0).Rows.Count - 1
                    dr = ReportData.Tables(0).Rows(index)

                    If Not dictEthnicities Is Nothing Then
                        ethnicityDescription = dictEthnicities(dr.Item("Ethnicity"))
                    End If

                    With worksheet

                        ' A change of priority text closes the previous priority group. Example:
                        ' two rows of priority P1 with infant counts 2 and 1 and child counts 0
                        ' and 1, followed by a P2 row, write a "Total" line with 3 infants, 1
                        ' child and 4 in the Total column, drawn with a single top border.
                        If pastPriority <> "" AndAlso pastPriority <> dr.Item("Prioritystatustext") Then
                            If Not priorityTOTAL = 0 Or Not FifthTotal = 0 Or Not Forth2ndColIndex = 0 _
                                    Or Not Fifth2ndColIndex = 0 Or Not sixthColIndex = 0 Then
                                row += 1
                                .Cells(row, priorityColIndex).Value = "Total"
                                .Cells(row, InfantColIndex).Value = priorityTOTAL
                                .Range(.Cells(row, InfantColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                                LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                                .Cells(row, ChildColIndex).Value = FifthTotal
                                .Range(.Cells(row, ChildColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                                LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                                .Cells(row, PregnantColIndex).Value = Forth2ndColIndex
                                .Range(.Cells(row, PregnantColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                                LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                                .Cells(row, BreastfeedColIndex).Value = Fifth2ndColIndex
                                .Range(.Cells(row, BreastfeedColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                                LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                                .Cells(row, NonbreastfeedColIndex).Value = sixthColIndex
                                .Range(.Cells(row, NonbreastfeedColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                                LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                                .Cells(row, TotalColIndex).Value = priorityTOTAL + FifthTotal + Forth2ndColIndex + Fifth2ndColIndex + sixthColIndex
                                .Range(.Cells(row, TotalColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                                LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                                row += 2
                            End If

                            ' The closed priority group's five sums are always added to the
                            ' ethnicity sums, even when the subtotal line was skipped because all
                            ' were zero, then reset for the next group.
                            Prior1TOTAL = Prior1TOTAL + priorityTOTAL
                            Prior1Fifth = Prior1Fifth + FifthTotal
                            Prior2TOTAL = Prior2TOTAL + Forth2ndColIndex
                            Prior2Fifth = Prior2Fifth + Fifth2ndColIndex
                            Prior3TOTAL = Prior3TOTAL + sixthColIndex
                            priorityTOTAL = 0
                            FifthTotal = 0
                            Forth2ndColIndex = 0
                            Fifth2ndColIndex = 0
                            sixthColIndex = 0
                        End If

                        ' A change of ethnicity closes the ethnicity group in the same way, with a
                        ' double top border and "Total" in the ethnicity column, and its sums are
                        ' folded into the grand totals.
                        If pastEthnicity <> "" AndAlso pastEthnicity <> dr.Item("Ethnicity") Then
                            If Not Prior1TOTAL = 0 Or Not Prior1Fifth = 0 Or Not Prior2TOTAL = 0 _
                                    Or Not Prior2Fifth = 0 Or Not Prior3TOTAL = 0 Then
                                row += 1
                                .Cells(row, ethnicityColIndex).Value = "Total"
                                .Cells(row, InfantColIndex).Value = Prior1TOTAL
                                .Range(.Cells(row, InfantColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                                LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                                .Cells(row, ChildColIndex).Value = Prior1Fifth
                                .Range(.Cells(row, ChildColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                                LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                                .Cells(row, PregnantColIndex).Value = Prior2TOTAL
                                .Range(.Cells(row, PregnantColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                                LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                                .Cells(row, BreastfeedColIndex).Value = Prior2Fifth
                                .Range(.Cells(row, BreastfeedColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                                LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                                .Cells(row, NonbreastfeedColIndex).Value = Prior3TOTAL
                                .Range(.Cells(row, NonbreastfeedColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                                LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                                .Cells(row, TotalColIndex).Value = Prior1TOTAL + Prior1Fifth + Prior2TOTAL + Prior2Fifth + Prior3TOTAL
                                .Range(.Cells(row, TotalColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                                LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                                row += 2
                            End If
                            Prior4TOTAL = Prior4TOTAL + Prior1TOTAL
                            Prior4Fifth = Prior4Fifth + Prior1Fifth
                            Prior5TOTAL = Prior5TOTAL + Prior2TOTAL
                            Prior5Fifth = Prior5Fifth + Prior2Fifth
                            PrioritySixTOTAL = PrioritySixTOTAL + Prior3TOTAL
                            Prior1TOTAL = 0
                            Prior1Fifth = 0
                            Prior2TOTAL = 0
                            Prior2Fifth = 0
                            Prior3TOTAL = 0
                        End If

                        ' A row is written only when at least one of its five counts is nonzero;
                        ' the last test converts NBFCount to Boolean, which is True for any
                        ' nonzero value.
                        If Not CInt(dr.Item("InfantCount")) = 0 Or Not CInt(dr.Item("ChildCount")) = 0 Or Not CInt(dr.Item("PregnantCount")) = 0 _
                                Or Not CInt(dr.Item("BFCount")) = 0 Or CInt(dr.Item("NBFCount")) Then

                            If rdoAgency.Checked = True Then
                                If mIncludeGrantees Then
                                    .Cells(row, GranteeIDCol).Value = dr.Item("GranteeID")
                                    .Cells(row, GranteeNameCol).Value = dr.Item("GranteeName")
                                End If
                                .Cells(row, AgencyIDCol).Value = dr.Item("AgencyID")
                                .Cells(row, AgencyCol).Value = dr.Item("AgencyName")
                            ElseIf rdoClinic.Checked = True Then
                                If mIncludeGrantees Then
                                    .Cells(row, GranteeIDCol).Value = dr.Item("GranteeID")
                                    .Cells(row, GranteeNameCol).Value = dr.Item("GranteeName")
                                End If
                                .Cells(row, AgencyIDCol).Value = dr.Item("AgencyID")
                                .Cells(row, AgencyCol).Value = dr.Item("AgencyName")
                                .Cells(row, ClinicIDColIndex).Value = dr.Item("ServiceSiteID")
                                .Cells(row, ClinicColIndex).Value = dr.Item("ServiceSiteName")
                            ElseIf rdoGrantee.Checked = True Then
                                .Cells(row, GranteeIDCol).Value = dr.Item("GranteeID")
                                .Cells(row, GranteeNameCol).Value = dr.Item("GranteeName")
                            End If

                            .Cells(row, ethnicityColIndex).Value = ethnicityDescription
                            .Cells(row, priorityColIndex).Value = dr.Item("Prioritystatustext")
                            .Cells(row, raceEthnicityCodeColIndex).Value = dr.Item("RaceEthnicity")
                            .Cells(row, InfantColIndex).Value = dr.Item("InfantCount")
                            .Cells(row, ChildColIndex).Value = dr.Item("ChildCount")
                            .Cells(row, PregnantColIndex).Value = dr.Item("PregnantCount")
                            .Cells(row, BreastfeedColIndex).Value = dr.Item("BFCount")
                            .Cells(row, NonbreastfeedColIndex).Value = dr.Item("NBFCount")
                            .Cells(row, TotalColIndex).Value = CInt(dr.Item("InfantCount")) + CInt(dr.Item("ChildCount")) + CInt(dr.Item("PregnantCount")) + CInt(dr.Item("BFCount")) + CInt(dr.Item("NBFCount"))
                            row += 1
                        End If

                        ' The previous-group keys and the running sums are updated for every row,
                        ' including rows that were not written because all their counts were zero.
                        pastPriority = dr.Item("Prioritystatustext")
                        pastEthnicity = dr.Item("Ethnicity")
                        priorityTOTAL = priorityTOTAL + dr.Item("InfantCount")
                        FifthTotal = FifthTotal + dr.Item("ChildCount")
                        Forth2ndColIndex = Forth2ndColIndex + dr.Item("PregnantCount")
                        Fifth2ndColIndex = Fifth2ndColIndex + dr.Item("BFCount")
                        sixthColIndex = sixthColIndex + dr.Item("NBFCount")

                    End With
                Next
                ' After the loop the last priority and ethnicity groups are still open, so they
                ' are closed here, followed by the grand total line.
                If row > 5 Then
                    With worksheet
                        If Not priorityTOTAL = 0 Or Not FifthTotal = 0 Or Not Forth2ndColIndex = 0 _
                                Or Not Fifth2ndColIndex = 0 Or Not sixthColIndex = 0 Then
                            row += 1
                            .Cells(row, priorityColIndex).Value = "Total"
                            .Cells(row, InfantColIndex).Value = priorityTOTAL
                            .Range(.Cells(row, InfantColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .Cells(row, ChildColIndex).Value = FifthTotal
                            .Range(.Cells(row, ChildColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .Cells(row, PregnantColIndex).Value = Forth2ndColIndex
                            .Range(.Cells(row, PregnantColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .Cells(row, BreastfeedColIndex).Value = Fifth2ndColIndex
                            .Range(.Cells(row, BreastfeedColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .Cells(row, NonbreastfeedColIndex).Value = sixthColIndex
                            .Range(.Cells(row, NonbreastfeedColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .Cells(row, TotalColIndex).Value = priorityTOTAL + FifthTotal + Forth2ndColIndex + Fifth2ndColIndex + sixthColIndex
                            .Range(.Cells(row, TotalColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            row += 2
                        End If
                        Prior1TOTAL = Prior1TOTAL + priorityTOTAL
                        Prior1Fifth = Prior1Fifth + FifthTotal
                        Prior2TOTAL = Prior2TOTAL + Forth2ndColIndex
                        Prior2Fifth = Prior2Fifth + Fifth2ndColIndex
                        Prior3TOTAL = Prior3TOTAL + sixthColIndex

                        If Not Prior1TOTAL = 0 Or Not Prior1Fifth = 0 Or Not Prior2TOTAL = 0 _
                                Or Not Prior2Fifth = 0 Or Not Prior3TOTAL = 0 Then
                            .Cells(row, ethnicityColIndex).Value = "Total"
                            .Cells(row, InfantColIndex).Value = Prior1TOTAL
                            .Range(.Cells(row, InfantColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                            .Cells(row, ChildColIndex).Value = Prior1Fifth
                            .Range(.Cells(row, ChildColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                            .Cells(row, PregnantColIndex).Value = Prior2TOTAL
                            .Range(.Cells(row, PregnantColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                            .Cells(row, BreastfeedColIndex).Value = Prior2Fifth
                            .Range(.Cells(row, BreastfeedColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                            .Cells(row, NonbreastfeedColIndex).Value = Prior3TOTAL
                            .Range(.Cells(row, NonbreastfeedColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                            .Cells(row, TotalColIndex).Value = Prior1TOTAL + Prior1Fifth + Prior2TOTAL + Prior2Fifth + Prior3TOTAL
                            .Range(.Cells(row, TotalColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                            row += 2
                        End If

                        ' The grand totals now hold every row's counts, since each group's sums
                        ' were folded in when it closed.
                        Prior4TOTAL = Prior4TOTAL + Prior1TOTAL
                        Prior4Fifth = Prior4Fifth + Prior1Fifth
                        Prior5TOTAL = Prior5TOTAL + Prior2TOTAL
                        Prior5Fifth = Prior5Fifth + Prior2Fifth
                        PrioritySixTOTAL = PrioritySixTOTAL + Prior3TOTAL

                        ' The grand total line also uses "Total" in the ethnicity column and a
                        ' double border, on the row after the last ethnicity subtotal's gap.
                        If Not Prior4TOTAL = 0 Or Not Prior4Fifth = 0 Or Not Prior5TOTAL = 0 _
                                Or Not Prior5Fifth = 0 Or Not PrioritySixTOTAL = 0 Then
                            .Cells(row, ethnicityColIndex).Value = "Total"
                            .Cells(row, InfantColIndex).Value = Prior4TOTAL
                            .Range(.Cells(row, InfantColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                            .Cells(row, ChildColIndex).Value = Prior4Fifth
                            .Range(.Cells(row, ChildColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                            .Cells(row, PregnantColIndex).Value = Prior5TOTAL
                            .Range(.Cells(row, PregnantColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                            .Cells(row, BreastfeedColIndex).Value = Prior5Fifth
                            .Range(.Cells(row, BreastfeedColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                            .Cells(row, NonbreastfeedColIndex).Value = PrioritySixTOTAL
                            .Range(.Cells(row, NonbreastfeedColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                            .Cells(row, TotalColIndex).Value = Prior4TOTAL + Prior4Fifth + Prior5TOTAL + Prior5Fifth + PrioritySixTOTAL
                            .Range(.Cells(row, TotalColIndex).address(False, False)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop). _
                            LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDouble
                        End If
                    End With
                End If

                row += 3
                ' The marker is placed relative to AgencyCol, which stays 0 for state, all-staff
                ' and grantee groupings, putting it in columns 5 to 7; with clinic grouping and
                ' grantees (AgencyCol 4) it spans columns 9 to 11.
                worksheet.Cells(row, AgencyCol + 5).Value = "*** End of Listing ***"
                With worksheet
                    .Range(.Cells(row, AgencyCol + 5).address(False, False), .Cells(row, AgencyCol + 7).address(False, False)).MergeCells = True
                    .Range(.Cells(row, AgencyCol + 5).address(False, False), .Cells(row, AgencyCol + 7).address(False, False)).Font.Bold = True
                    .Range(.Cells(row, AgencyCol + 5).address(False, False), .Cells(row, AgencyCol + 7).address(False, False)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
                End With

                ' Any sheets the new workbook started with, other than the report sheet, are
                ' removed.
                For Each excleWorksheets In workbook.Sheets
                    If excleWorksheets.Name <> worksheet.Name Then
                        excleWorksheets.Delete()
                    End If
                Next
            End If

            With worksheet
                .Columns.AutoFit()
                ' A .xls extension is saved in the older binary Excel 8 format; any other
                ' extension uses the SaveAs default.
                If System.IO.Path.GetExtension(fileName).ToUpper = ".XLS" Then
                    .SaveAs(fileName, Microsoft.Office.Interop.Excel.XlFileFormat.xlExcel8)
                Else
                    .SaveAs(fileName)
                End If
            End With
        Catch exp As Exception
            Throw exp
        Finally
            ' References are released and Excel is quit whether the save succeeded or failed, and
            ' the exception is then passed to the caller.
            cell = Nothing
            worksheet = Nothing
            workbook = Nothing
            'Call the Quit method on the Excel object.
            If Not excel Is Nothing Then
                excel.Quit()
            End If
            excel = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds a table from ethnicity code to description out of the local race and ethnicity list;
    ''' when codes repeat the first description wins, and with an empty list it returns Nothing
    ''' instead of an empty table.
    ''' </summary>
    Private Function LoadEthinicityDescription() As Hashtable
        Dim data As LocalReferenceData = New LocalReferenceData
        Dim raceEthnicityItems As New WIC.Common.RaceEthnicityListItems
        Dim raceEthnicityDesc As New Hashtable

        data.GetData(LocalReferenceData.TableEnum.RaceEthnicityListItem, WIC.Common.Mapping.RaceEthnicityListItemMapping.GetMappings, raceEthnicityItems, Nothing, False)
        If raceEthnicityItems.Count > 0 Then
            For Each raceEthnicity As WIC.Common.RaceEthnicityListItem In raceEthnicityItems
                If Not raceEthnicityDesc.ContainsKey(raceEthnicity.EthnicityCode) Then
                    raceEthnicityDesc.Add(raceEthnicity.EthnicityCode, raceEthnicity.WicEthnicityDescription)
                End If
            Next
            Return raceEthnicityDesc
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Requires the path to contain a directory separator and that directory to exist; for a path
    ''' ending in \Reports\out.xlsx the folder Reports is checked, while a bare file name with no
    ''' separator throws at once.
    ''' </summary>
    Private Sub CheckPath(ByVal filePath As String)
        Dim path As String
        Dim position As Integer
        position = filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar)
        If position <> -1 Then
            path = filePath.Substring(0, filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar))
            If Not System.IO.Directory.Exists(path) Then
                Throw New System.IO.DirectoryNotFoundException("Directory Not Found; " + path)
            End If
        Else
            Throw New System.IO.DirectoryNotFoundException("Invalid Path; " + filePath)
        End If

    End Sub

    ''' <summary>
    ''' Applies the header layout to row currentRowIndex: columns A to O bold and vertically
    ''' centred, A:B merged and left-aligned, N:O merged and right-aligned, and, when bMerge is
    ''' True, the range between the two column letters in mergeCells merged and centred.
    ''' </summary>
    Private Sub FormatExcelReportHeaderFooterRow(ByVal worksheet As Microsoft.Office.Interop.Excel.Worksheet, _
                                           ByVal currentRowIndex As Integer, Optional ByVal bMerge As Boolean = False, Optional ByVal mergeCells As String = "")
        Dim mergeArray() As String
        Try
            With worksheet.Range(String.Concat("A", CStr(currentRowIndex)), String.Concat("O", CStr(currentRowIndex)))
                .Font.Bold = True
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            End With
            With worksheet.Range(String.Concat("A", CStr(currentRowIndex)), String.Concat("B", CStr(currentRowIndex)))
                .MergeCells = True
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignLeft
            End With
            With worksheet.Range(String.Concat("N", CStr(currentRowIndex)), String.Concat("O", CStr(currentRowIndex)))
                .MergeCells = True
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
            End With
            If bMerge = True Then
                ' Only the first two comma-separated parts are used as start and end column
                ' letters; bMerge True with fewer than two parts raises an index error.
                mergeArray = mergeCells.Split(","c)
                With worksheet.Range(String.Concat(mergeArray(0), CStr(currentRowIndex)), String.Concat(mergeArray(1), CStr(currentRowIndex)))
                    .MergeCells = True
                    .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Draws borders on the range between range1 and range2: bordersIndex 0 draws a border around
    ''' the whole range with the given style and weight, and any other value sets the line style of
    ''' that single edge only.
    ''' </summary>
    Private Sub DrawBordersForExcelCells(ByVal worksheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal range1 As String, ByVal range2 As String, _
        ByVal bordersIndex As Microsoft.Office.Interop.Excel.XlBordersIndex, _
        Optional ByVal lineStyle As Microsoft.Office.Interop.Excel.XlLineStyle = Nothing, _
        Optional ByVal borderWeight As Microsoft.Office.Interop.Excel.XlBorderWeight = Nothing)

        Try
            With worksheet.Range(range1, range2)
                Select Case bordersIndex
                    Case 0
                        .BorderAround(lineStyle, borderWeight, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
                    Case Else
                        .Borders(bordersIndex).LineStyle = lineStyle
                End Select
            End With
        Catch exp As Exception
            Throw exp
        End Try
    End Sub

#End Region

End Class
