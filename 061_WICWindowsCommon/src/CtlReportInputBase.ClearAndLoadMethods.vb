' Fills and empties the selection controls of a report input control: the month lists, year,
' grantee, agency, clinic, food center and WIC category lists. OnLoad runs the loaders in
' dependency order, because agencies follow the selected grantee, clinics follow the selected
' agency, and food centers follow both. Each loader first calls its Clear method. It then fills
' the control only when that row is shown and enabled. Grantee and agency selection handlers are
' detached while their data source changes. The month and WIC category filters come from the
' invoker's InterfaceStyle when one is set, or from the report type.
Imports WIC.Common
Imports WIC.ServiceAgents
Imports System.IO
Imports WIC.Utilities
Imports WIC.LocalCache
Imports WIC.Utilities.FilterableArrayList



Partial Public Class CtlReportInputBase
    Inherits BaseUserControl


#Region "Constants"

#End Region

#Region "Controls"

#End Region

#Region "Properties"

#Region "Property that sets whether the show as spreadsheet radio button should be visible or not"
    ''' <summary>
    ''' Sets whether the show as spreadsheet radio button should be visible or not
    ''' </summary>
    ''' <value>Boolean value expressing if the option to view the report in an excel file should be shown or not.</value>
    ''' <remarks>
    ''' </remarks>
    <System.ComponentModel.DefaultValue(False)> _
    <System.ComponentModel.Bindable(False), System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowSaveAsSpreadsheet() As Boolean
        Get
            ' One radio button serves both spreadsheet options, so this getter is true only while
            ' the button is visible and carries the plain spreadsheet caption; setting the
            ' raw-data option changes the caption and makes this read false.
            If rdoReportDesinationWithExcelToExcel.Text = SaveAsSpreadSheet AndAlso rdoReportDesinationWithExcelToExcel.Visible = True Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Setting True switches the shared button's caption and width to the spreadsheet
            ' option. Setting False hides the button whatever caption it has, which also turns off
            ' the raw-data option.
            If value Then
                rdoReportDesinationWithExcelToExcel.Text = SaveAsSpreadSheet
                rdoReportDesinationWithExcelToExcel.Width = SaveAsSpreadSheetWidth
                rdoReportDesinationWithExcelToExcel.Visible = True
            Else
                rdoReportDesinationWithExcelToExcel.Visible = False
            End If

        End Set
    End Property
#End Region

#Region "Property that sets whether the Show Raw Data radio button should be visible or not"

    ''' <summary>
    ''' Mirror of ShowSaveAsSpreadsheet on the same radio button, using the raw-data caption and
    ''' width; setting either property to True overrides the other, and setting either to False
    ''' hides the button.
    ''' </summary>
    <System.ComponentModel.Bindable(False), System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    <System.ComponentModel.DefaultValue(False)> _
    Protected Overridable Property ShowSaveRawDataAsSpreadsheet() As Boolean
        Get
            If rdoReportDesinationWithExcelToExcel.Text = SaveRawDataAsSpreadsheet AndAlso rdoReportDesinationWithExcelToExcel.Visible = True Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then
                rdoReportDesinationWithExcelToExcel.Text = SaveRawDataAsSpreadsheet
                rdoReportDesinationWithExcelToExcel.Width = SaveRawDataAsSpreadsheetWidth
                rdoReportDesinationWithExcelToExcel.Visible = True
            Else
                rdoReportDesinationWithExcelToExcel.Visible = False
            End If

        End Set
    End Property

#End Region


#Region "Defaults Property for Checked Property"

    ''' <summary>
    ''' Field that holds whether the ReportInput control defaults to the Selection Tab or not.
    ''' 
    ''' </summary>
    ''' <value>Boolean value indicating if the control shoud set its focus to the select tab when a new report is created.</value>
    ''' <remarks>
    ''' </remarks>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    <System.ComponentModel.DefaultValue(False)> _
    <System.ComponentModel.Bindable(False)> _
    Public ReadOnly Property DefaultHeight() As Integer
        Get
            ' Adds up the default heights of the visible layout rows, plus one pixel per row and
            ' one pixel of starting border, e.g. visible rows of 20 and 30 give 1 + 21 + 31 = 53.
            ' It is 0 when no row is visible. It relies on CalculateDefaultRowHeights having
            ' filled mDefaultRowHeight with one entry per row.
            Dim result As Integer = 0

            For i As Integer = 0 To tlpLayout.RowCount - 1
                If tlpLayout.RowVisible(i) Then
                    If result = 0 Then result = 1
                    result += mDefaultRowHeight(i) + 1
                End If
            Next
            Return result
        End Get
    End Property

#End Region

#Region "IncludeWicCategoryIDs"
    ''' <summary>
    ''' Returns a list of included WIC Category ID's includes based on the following logic:
    '''  * If InterfaceStyle is defined, it will be used to override all the defaults below
    '''     
    '''Wic category IDs listed in order (B) = breastfeeding, (N) = non-breastfeeding, (P) = pregnant, (I) = infants, (C) = children, (U) = unknown
    '''              Report Type
    '''           BY WIC-CATEGORY         WIC-PREVENTION
    '''INFANT SUMMARY            B,C,I                  B,C,I
    '''INFANT DETAIL            B,C,I                  B,C,I
    '''INFANT MID-CERT          B,C,I                    ---- 
    '''
    ''' </summary>
    ''' <value>A string of comma delimited Wic Catery ID options to load</value>
    ''' <remarks>
    ''' </remarks>
    Private ReadOnly Property IncludeWicCategoryIDs() As String

        Get
            'Looks for to see if defaults are overridden
            If Not mReportInvoker Is Nothing AndAlso Not mReportInvoker.InterfaceStyle Is Nothing Then
                ' With an InterfaceStyle the list always starts with "U". ExcludeWomen suppresses
                ' B, N and P together, e.g. ExcludeWomen set and nothing else excluded gives
                ' "U,I,C".
                Dim s As String
                With mReportInvoker.InterfaceStyle
                    s = "U"

                    s = s & If(.ExcludeBreastfeeding = False AndAlso .ExcludeWomen = False, ",B", "")
                    s = s & If(.ExcludeNonbreastfeeding = False AndAlso .ExcludeWomen = False, ",N", "")
                    s = s & If(.ExcludePregnant = False AndAlso .ExcludeWomen = False, ",P", "")
                    s = s & If(.ExcludeInfants = False, ",I", "")
                    s = s & If(.ExcludeChildren = False, ",C", "")
                End With
                Return s
            End If

            '---- Applies Logic Above
            Select Case mReportType
                ' With no InterfaceStyle, only these three infant report types restrict the
                ' categories; every other report type returns an empty string.
                Case CrystalReportTypeEnum.InfantByPreventionMidCert, CrystalReportTypeEnum.InfantByPreventionSummary, CrystalReportTypeEnum.InfantBreastfeeding

                    Return "B,C,I"
                Case Else
                    Return String.Empty

            End Select

        End Get
    End Property
#End Region

#Region "IncludeMonths"
    ''' <summary>
    ''' Returns the month numbers 1 to 12 that the InterfaceStyle does not exclude. It returns
    ''' Nothing when there is no InterfaceStyle or every month is excluded, and LoadMonths treats
    ''' Nothing as no month filter at all.
    ''' </summary>
    Private ReadOnly Property IncludeMonths() As Integer()
        Get
            Dim months As List(Of Integer) = New List(Of Integer)

            'Looks for to see if defaults are overridden
            If Not mReportInvoker Is Nothing AndAlso Not mReportInvoker.InterfaceStyle Is Nothing Then
                With mReportInvoker.InterfaceStyle
                    If .ExcludeJAN = False Then months.Add(1)
                    If .ExcludeFEB = False Then months.Add(2)
                    If .ExcludeMAR = False Then months.Add(3)
                    If .ExcludeAPR = False Then months.Add(4)
                    If .ExcludeMAY = False Then months.Add(5)
                    If .ExcludeJUN = False Then months.Add(6)
                    If .ExcludeJUL = False Then months.Add(7)
                    If .ExcludeAUG = False Then months.Add(8)
                    If .ExcludeSEP = False Then months.Add(9)
                    If .ExcludeOCT = False Then months.Add(10)
                    If .ExcludeNOV = False Then months.Add(11)
                    If .ExcludeDEC = False Then months.Add(12)
                End With

            End If


            If months.Count > 0 Then
                Return months.ToArray()
            Else
                Return Nothing
            End If

        End Get
    End Property
#End Region


#Region "IsSummary"
    ''' <summary>
    ''' True when either the report-type summary button or the summary/detail summary button is
    ''' checked.
    ''' </summary>
    Public ReadOnly Property IsSummary() As Boolean
        Get
            Return Not (Not rdoReportTypeSummary.Checked AndAlso Not rdoSummaryDetailIsSummary.Checked)
        End Get
    End Property
#End Region


#Region "MinimumDate Property"

    ''' <summary>
    ''' Gets or sets the minimum date for the MMYYYY dropdown box.
    ''' </summary>
    ''' <value>A date value.</value>
    ''' <remarks>
    ''' </remarks>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.Bindable(False)>
    Protected Property MinimumDate() As Date
        Get
            Return mMinimumDate
        End Get

        Set(ByVal value As Date)
            ' The time of day is stripped so comparisons in LoadMonths work on whole days.
            value = value.Subtract(value.TimeOfDay)
            mMinimumDate = value
        End Set
    End Property

#End Region

#Region "MaximumDate Property"

    ''' <summary>
    ''' Gets or sets the maximum date for the MMYYYY dropdown box.
    ''' </summary>
    ''' <value>A date value.</value>
    ''' <remarks>
    ''' </remarks>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
 <System.ComponentModel.Bindable(False)>
    Protected Property MaximumDate() As Date
        Get
            Return mMaximumDate
        End Get
        Set(ByVal value As Date)
            ' The time of day is stripped first; in month/year mode the date is then moved to the
            ' first of its month, e.g. day 17 gives AddDays(1 - 17), which is day 1.
            value = value.Subtract(value.TimeOfDay)
            mMaximumDate = value

            If ShowMonthYear AndAlso mMaximumDate.Day > 1 Then
                mMaximumDate = mMaximumDate.AddDays(1 - mMaximumDate.Day)
            End If
        End Set
    End Property

#End Region

#Region "ReportSubTitle"

    ''' <summary>
    ''' Returns the caption of whichever mid-certification radio button is checked, but only for the
    ''' three infant prevention/breastfeeding report types; otherwise, or when none is checked, it
    ''' returns an empty string.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.Bindable(False)> _
    Public ReadOnly Property ReportSubTitle() As String
        Get
            ' This is used on a variety of reports to add the selected radio button text to the subtitle

            Select Case mReportType
                Case CrystalReportTypeEnum.InfantByPreventionMidCert, CrystalReportTypeEnum.InfantByPreventionSummary, CrystalReportTypeEnum.InfantBreastfeeding
                    If rdoIncludeAllMidcertifications.Checked Then
                        Return rdoIncludeAllMidcertifications.Text
                    ElseIf rdoIncludeCompletedMidCertifications.Checked Then
                        Return rdoIncludeCompletedMidCertifications.Text
                    ElseIf rdoIncludeDueMidCertifications.Checked Then
                        Return rdoIncludeDueMidCertifications.Text
                    ElseIf rdoIncludeMissedMidCertifications.Checked Then
                        Return rdoIncludeMissedMidCertifications.Text
                    Else
                        Return String.Empty
                    End If

            End Select

            Return String.Empty
        End Get
    End Property
#End Region

#Region "CurrentAgencyID"
    ''' <summary>
    ''' Uses the staff member's location agency unless there is no location, the agency ID is empty,
    ''' or it is "00"; in those cases it falls back to the state office agency ID from
    ''' BusinessRules.
    ''' </summary>
    Private ReadOnly Property CurrentAgencyID() As String
        Get
            If Not CurrentStaffMember.Location Is Nothing AndAlso
                Not String.IsNullOrEmpty(CurrentStaffMember.Location.AgencyId) AndAlso
                CurrentStaffMember.Location.AgencyId <> "00" Then
                Return CurrentStaffMember.Location.AgencyId
            End If

            Return BusinessRules.StateOfficeAgencyId()
        End Get
    End Property
#End Region

#Region "CheckMonthsEqual"

    ''' <summary>
    ''' True only when the selection-criteria row is shown and either the enrolled-to or the
    ''' participating-to option is checked.
    ''' </summary>
    Private ReadOnly Property CheckMonthsEqual() As Boolean
        Get
            If ShowSelectionCriteria = True Then
                If rdoSelectionCriteriaEnrolledTo.Checked OrElse rdoSelectionCriteriaParticipatingTo.Checked Then
                    Return True
                End If
                Return False
            Else
                Return False
            End If
        End Get
    End Property
#End Region


#Region "CurrentServiceSiteIDs"

    ''' <summary>
    ''' This function is to determine whether the ServiceSiteIDs property will display the 
    ''' current agency id and the other service ability site ids, too
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public ReadOnly Property CurrentServiceSiteIDs() As String
        Get
            ' The trailing comma lets the Replace below remove the current agency together with
            ' its separator.
            Dim agencyID As String = Me.CurrentAgencyID & ","
            ' Add a string.empty to required field data from Indexing Messed up
            ' Indexing Magic.
            Dim serviceSiteIDs As String = String.Empty & Me.ServiceSiteIDs
            ' Concatenating with String.Empty turns a Nothing from ServiceSiteIDs into an empty
            ' string, so Replace cannot fail on it. For example, with agency "07" and
            ' ServiceSiteIDs "07,31" followed by a carriage return and "45", this step leaves "31"
            ' followed by a carriage return and "45".
            serviceSiteIDs = serviceSiteIDs.Replace(agencyID, String.Empty)

            ' Carriage-return separators become commas, so the example above ends as "31,45".
            Return serviceSiteIDs.Replace(vbCr, ",")
        End Get
    End Property

#End Region

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' PerformLayout runs first so GetRowHeights reports heights for the current layout. The
    ''' snapshot, indexed by row, is what DefaultHeight sums later.
    ''' </summary>
    Private Sub CalculateDefaultRowHeights()
        tlpLayout.PerformLayout()
        mDefaultRowHeight = New List(Of Integer)
        mDefaultRowHeight.AddRange(tlpLayout.GetRowHeights())
    End Sub

#End Region

#Region "ClearMethods"

    ''' <summary>
    ''' The handler is detached while the data source is cleared so the grantee change logic does
    ''' not run on an empty combo; Finally reattaches it even if clearing throws.
    ''' </summary>
    Private Sub ClearGrantees()
        If Me.ShowGranteeDropDown Then
            Try
                RemoveHandler cboGrantee.SelectedIndexChanged, AddressOf cboGrantee_SelectedIndexChanged
                cboGrantee.DataSource = Nothing
                cboGrantee.DisplayMember = Nothing
                cboGrantee.ValueMember = Nothing
            Finally
                AddHandler cboGrantee.SelectedIndexChanged, AddressOf cboGrantee_SelectedIndexChanged
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clearing agencies also clears clinics, because the clinic lists are loaded from the selected
    ''' agency.
    ''' </summary>
    Private Sub ClearAgencies()
        If Me.ShowAgencyDropDown Then
            Try
                RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
                cboAgency.DataSource = Nothing
                cboAgency.DisplayMember = Nothing
                cboAgency.ValueMember = Nothing

            Finally
                AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
            End Try

            ClearClinics()
        End If

        ' In label mode the agency's first child control shows the text, so that text is blanked
        ' separately; this runs even when the dropdown itself is hidden.
        If Me.ShowAgencyLabel Then
            cboAgency.Controls(0).Text = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' The clinic dropdown is data-bound, so its DataSource is released; the list box is emptied
    ''' through Items.
    ''' </summary>
    Private Sub ClearClinics()
        If Me.ShowClinicDropDown Then
            cboClinic.DataSource = Nothing
            cboClinic.DisplayMember = Nothing
            cboClinic.ValueMember = Nothing
        End If

        If Me.ShowClinicListBox Then
            lstClinic.Items.Clear()
            lstClinic.DisplayMember = Nothing
            lstClinic.ValueMember = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The food center list is reset through both DataSource and Items, which covers either way it
    ''' was filled.
    ''' </summary>
    Private Sub ClearFoodCenters()
        If Me.ShowFoodCenterListBox Then
            lstFoodCenter.DataSource = Nothing
            lstFoodCenter.Items.Clear()
            lstFoodCenter.DisplayMember = Nothing
            lstFoodCenter.ValueMember = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Only the rows currently shown are reset: the from/to range combos and the single month combo
    ''' for month/year mode.
    ''' </summary>
    Private Sub ClearMonths()
        If Me.ShowMonthRange Then

            cboFromMonth.Items.Clear()
            cboFromMonth.DisplayMember = Nothing
            cboFromMonth.ValueMember = Nothing

            cboToMonth.Items.Clear()
            cboToMonth.DisplayMember = Nothing
            cboToMonth.ValueMember = Nothing
        End If

        If Me.ShowMonthYear Then
            cboMonth.DataSource = Nothing
            cboMonth.DisplayMember = Nothing
            cboMonth.ValueMember = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Only touches the list when its row is shown, matching the check in LoadWicCategories.
    ''' </summary>
    Private Sub ClearWicCategories()
        If Me.ShowWicCategoryListBox Then
            lstWicCategory.Items.Clear()
            lstWicCategory.DisplayMember = Nothing
            lstWicCategory.ValueMember = Nothing
        End If
    End Sub
#End Region

#Region "HideAllRows"
    ''' <summary>
    ''' Sets every row's Show flag to False so a caller can then turn on just the rows a report
    ''' needs.
    ''' </summary>
    Private Sub HideAllRows()

        rdoReportByFoodCenter.Visible = False
        ShowAgencyDropDown = False
        ShowAgencyLabel = False
        ShowDateRange = False
        ShowDateRange2 = False
        ShowClinicListBox = False
        ShowClinicDropDown = False

        ShowGenericRadioButtons = False
        ShowGranteeDropDown = False
        ShowIncludeMidCertification = False
        ShowMonthYear = False
        ShowReportBy = False
        ShowWicCategoryListBox = False
        WicCategoryRadioButtons = False

        ShowReportDestinationWithoutExcel = False
        ShowReportDestinationWithExcel = False

        ShowPartipationSelection1 = False
        ShowSelectionCriteria = False
        ShowSummaryDetail = False
        ShowDetailSummary = False
        ShowFoodCenterListBox = False
        ShowMonthRange = False

    End Sub
#End Region

#Region "RequireAllRows"
    ''' <summary>
    ''' Marks every selectable input as required; callers can relax individual Require flags
    ''' afterwards.
    ''' </summary>
    Private Sub RequireAllRows()

        RequireMonthYear = True
        RequireGrantee = True
        RequireAgency = True
        RequireClinic = True
        RequireApplicationDateRange = True
        RequireWicCategory = True
        RequireFoodCenter = True

    End Sub
#End Region

#Region "LoadMethods"

#Region "LoadYear"
    ''' <summary>
    ''' The year spinner starts on the year of the process control's current month-end date.
    ''' </summary>
    Private Sub LoadYear()
        If ShowMonthYear AndAlso Not ProcessControl Is Nothing Then
            nudYear.Value = ProcessControl.CurrentMonthEndDate.Year
        End If
    End Sub
#End Region

#Region "LoadMonths"


    ''' <summary>
    ''' Reads the month filter once. Nothing means all twelve months are allowed.
    ''' </summary>
    Private Sub LoadMonths()

        ClearMonths()

        Dim months() As Integer = IncludeMonths

        '-- Load the Months
        If ShowMonthRange Then
            ' The loop below walks back from the start month to 17 months earlier, inclusive, so
            ' by default 18 months are listed, newest first.
            Const kMonthsToLoad As Integer = -17
            Dim startDate As Date = Date.Today.AddDays(1 - Date.Today.Day)
            Dim runningDate As Date = startDate.AddMonths(kMonthsToLoad)

            '-- Set the beginning date to the maximum allowed month
            If MaximumDate > Date.MinValue AndAlso MaximumDate < Date.MaxValue Then
                ' A set MaximumDate moves the newest listed month to that date's month, and the
                ' oldest is again 17 months before it.
                startDate = MaximumDate.Date.AddDays(1 - MaximumDate.Day)
                runningDate = startDate.AddMonths(kMonthsToLoad)
            End If

            If MinimumDate > Date.MinValue AndAlso MinimumDate < Date.MaxValue Then
                ' A set MinimumDate replaces the 17-month lower bound with the first day of its
                ' own month, so the list can be longer or shorter than 18 entries.
                runningDate = MinimumDate.Date.AddDays(1 - MinimumDate.Day)

            End If

            Dim fromList As New KeyValuePairCollection
            Dim toList As New KeyValuePairCollection

            Do
                ' Each "to" entry is the last day of the same month whose first day is the "from"
                ' entry, e.g. AddMonths(1).AddDays(-1) from day 1 gives that month's final day.
                Dim addDate As Date = startDate.AddMonths(1).AddDays(-1)
                ' With a filter, a month is listed only if its number is in the array. Both dates
                ' fall in the same month, so the two lists keep identical months.
                If months Is Nothing OrElse (Not months Is Nothing AndAlso Array.IndexOf(months, startDate.Month) >= 0) Then
                    fromList.Add(New KeyValuePair(startDate.ToString("MM/yyyy"), startDate))
                End If
                If months Is Nothing OrElse (Not months Is Nothing AndAlso Array.IndexOf(months, addDate.Month) >= 0) Then
                    toList.Add(New KeyValuePair(addDate.ToString("MM/yyyy"), addDate))
                End If

                ' The condition is tested after the body, so at least one month is added even when
                ' MinimumDate lies after the start month.
                startDate = startDate.AddMonths(-1)
            Loop While startDate >= runningDate

            ' Binding is skipped when the filter removed every month, leaving the combos empty
            ' from ClearMonths.
            If fromList.Count > 0 Then
                WIC.Common.Utilities.BindComboBox(Me.cboFromMonth, fromList, "Key", "Value")
            End If

            If toList.Count > 0 Then
                WIC.Common.Utilities.BindComboBox(Me.cboToMonth, toList, "Key", "Value")
            End If
        End If

        If ShowMonthYear AndAlso Not ProcessControl Is Nothing Then

            ' In month/year mode the single month combo is loaded with the same filter and
            ' preselects the month of the current month-end date.
            ReferenceDictionary.Months.Load(cboMonth, months)
            If Not ProcessControl Is Nothing Then
                WIC.Common.Utilities.SetComboBoxValue(cboMonth, ProcessControl.CurrentMonthEndDate.Month.ToString())
            End If
        End If

    End Sub
#End Region

#Region "LoadGrantees"
    ''' <summary>
    ''' The loader returns early when the dropdown is hidden or disabled; in that case agencies are
    ''' not cleared here.
    ''' </summary>
    Private Sub LoadGrantees()
        ClearGrantees()
        If Not Me.ShowGranteeDropDown Then Exit Sub
        If Not Me.cboGrantee.Enabled Then Exit Sub

        Try
            ' have to assign your event handler after clearing since clearing raises and catches the value changing event for the combobox and the code
            ' behind it is really not designed with enough checks to prevent errors in the value changed code if all the values are not there
            RemoveHandler cboGrantee.SelectedIndexChanged, AddressOf cboGrantee_SelectedIndexChanged
            cboGrantee.DataSource = Nothing
            Dim strGrantees As String
            Dim aGranteesDataSet As New WIC.Utilities.Grantee(New WIC.Utilities.dsGrantee)
            ' The grantee list arrives as an XML string from the system service. CheckForException
            ' inspects it before it is parsed into the typed grantee data set.
            strGrantees = WIC.ServiceAgents.ServiceInstance.SystemServices().GetGrantee()
            Dim txtReader As StringReader
            Dim oDsTrans As New DataSetTranslator
            oDsTrans.CheckForException(strGrantees)
            txtReader = New StringReader(strGrantees)
            aGranteesDataSet.DataSet = New WIC.Utilities.dsGrantee
            aGranteesDataSet.DataSet.ReadXml(txtReader)
            If aGranteesDataSet.DataSet.Tables(0).Rows.Count > 0 Then

                ' A fresh BindingContext gives this combo its own currency manager, so its
                ' position is not shared with other controls bound to the same table.
                cboGrantee.BindingContext = New BindingContext()
                cboGrantee.DataSource = aGranteesDataSet.DataSet.Tables(0)
                cboGrantee.DisplayMember = "NAME"
                cboGrantee.ValueMember = "GranteeID"
                ' No grantee is selected at first, so the agency list starts unfiltered until the
                ' user picks one.
                cboGrantee.SelectedIndex = -1

            End If
        Finally

            AddHandler cboGrantee.SelectedIndexChanged, AddressOf cboGrantee_SelectedIndexChanged

        End Try

        ' Agencies depend on the grantee choice, so they are emptied once the grantees are
        ' reloaded.
        ClearAgencies()

    End Sub
#End Region

#Region "LoadGranteeAgencies"
    ''' <summary>
    ''' Fetches every grantee-to-clinic record from the system service as XML and deserializes it
    ''' into a GranteeClinics collection.
    ''' </summary>
    Private Function LoadGranteeAgencies() As GranteeClinics
        Dim result As String = WIC.ServiceAgents.ServiceInstance.SystemServices().GetAllGranteeClinics()
        Return CType(ObjectTranslator.fromXML(result, GetType(GranteeClinics)), GranteeClinics)

    End Function
#End Region

#Region "LoadAgencies"
    ''' <summary>
    ''' The agency dropdown is cleared (which also clears clinics) and is refilled only when it is
    ''' shown and enabled.
    ''' </summary>
    Private Sub LoadAgencies()

        ClearAgencies()
        If Me.ShowAgencyDropDown AndAlso Me.cboAgency.Enabled Then

            Try
                RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged


                ' The filter stays Nothing without a grantee dropdown. It becomes an empty list
                ' when the grantee dropdown is shown but nothing is selected. Otherwise it holds
                ' the distinct agency IDs linked to the selected grantee.
                Dim agencyIdList As List(Of String) = Nothing
                If Me.ShowGranteeDropDown Then
                    agencyIdList = New List(Of String)
                    If cboGrantee.SelectedIndex >= 0 Then
                        Dim GranteeID As String = CType(cboGrantee.SelectedValue, String)
                        ' The whole grantee-clinic table is fetched from the service on each call
                        ' and filtered locally.
                        Dim aGA As GranteeClinics = LoadGranteeAgencies()
                        If Not aGA Is Nothing AndAlso aGA.Count > 0 Then
                            For i As Integer = 0 To aGA.Count() - 1
                                Dim aAccessor As GranteeClinic = aGA(i)
                                ' The selected grantee value is a string and is converted to
                                ' Double to compare with the record's numeric GranteeID; the
                                ' Contains check keeps agencies linked through several clinics
                                ' from repeating.
                                If Not aAccessor Is Nothing AndAlso aAccessor.GranteeID = CType(GranteeID, Double) Then
                                    If Not agencyIdList.Contains(aAccessor.AgencyID) Then
                                        agencyIdList.Add(aAccessor.AgencyID)
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
                ReferenceDictionary.Agency.Load(cboAgency, Me.ShowAgencyLabel, agencyIdList)


            Finally
                AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
            End Try

        End If

        ' In label mode the combo is pointed at the current agency, so the label shows the user's
        ' own agency.
        If Me.ShowAgencyLabel AndAlso cboAgency.Items.Count > 0 Then
            WIC.Common.Utilities.SetComboBoxValue(cboAgency, Me.CurrentAgencyID)
        End If

    End Sub
#End Region

#Region "LoadClinics"
    ''' <summary>
    ''' Clinics are cleared first, and the method returns when neither clinic control is shown.
    ''' </summary>
    Private Sub LoadClinics()
        ClearClinics()
        If Not Me.ShowClinicDropDown AndAlso Not Me.ShowClinicListBox Then Exit Sub

        ' With an agency dropdown, clinics load only for a selected agency; with no selection the
        ' list stays empty. Without the dropdown they load for the current agency or, when
        ' UseCurrentAgency is off, with Nothing.
        If Me.ShowClinicDropDown AndAlso Me.cboClinic.Enabled Then
            'Clinics are dependent if there is an agency dropdown. 
            If Me.ShowAgencyDropDown AndAlso cboAgency.SelectedIndex >= 0 Then
                ReferenceDictionary.ServiceSite.Load(cboClinic, CType(cboAgency.SelectedValue, String))
            ElseIf Not Me.ShowAgencyDropDown Then
                If Me.UseCurrentAgency Then
                    ReferenceDictionary.ServiceSite.Load(cboClinic, Me.CurrentAgencyID)
                Else
                    ReferenceDictionary.ServiceSite.Load(cboClinic, Nothing)
                End If
            End If
        End If

        ' The list box follows the same agency rules as the dropdown above.
        If Me.ShowClinicListBox AndAlso Me.lstClinic.Enabled Then
            'Clinics are dependent if there is an agency dropdown. 
            If Me.ShowAgencyDropDown AndAlso cboAgency.SelectedIndex >= 0 Then
                ReferenceDictionary.ServiceSite.Load(lstClinic, CType(cboAgency.SelectedValue, String))
            ElseIf Not Me.ShowAgencyDropDown Then
                If Me.UseCurrentAgency Then
                    ReferenceDictionary.ServiceSite.Load(lstClinic, Me.CurrentAgencyID)
                Else
                    ReferenceDictionary.ServiceSite.Load(lstClinic, Nothing)
                End If
            End If
            ' Under Mono the dialog is sized after this first filling, while the list is still 0 high: the list scrolls
            ' its selected first clinic out of sight and keeps it so once grown. The list starts at its first clinic.
            lstClinic.TopIndex = 0
        End If

    End Sub
#End Region

#Region "LoadFoodCenters"
    ''' <summary>
    ''' Food centers are cleared and then reloaded only when the list is shown and enabled and
    ''' enough context has been chosen.
    ''' </summary>
    Private Sub LoadFoodCenters()
        ClearFoodCenters()

        'Ensure food center is visible and can be displayed
        If Me.ShowFoodCenterListBox AndAlso Me.lstFoodCenter.Enabled Then
            Dim OK As Boolean = False
            Dim AgencyID As String = Nothing
            Dim ClinicID As String = Nothing

            'If any configuration exists that can be queried upon, specifically agency, reload
            'Otherwise, don't second-guess to try to make something load that shouldn't.
            If Me.ShowAgencyDropDown AndAlso cboAgency.SelectedIndex >= 0 Then
                AgencyID = Me.AgencyIDs
                OK = True
            End If
            If Me.ShowClinicListBox AndAlso Not String.IsNullOrEmpty(Me.ServiceSiteIDs) Then
                ClinicID = Me.ServiceSiteIDs
                OK = True
            End If
            If Me.ShowClinicDropDown AndAlso Me.cboClinic.SelectedIndex >= 0 Then
                ClinicID = Me.ServiceSiteIDs
                OK = True
            End If
            ' When no agency or clinic control is shown, the food centers load with both filters
            ' left Nothing.
            If Not Me.ShowAgencyDropDown AndAlso Not Me.ShowClinicListBox AndAlso Not Me.ShowClinicDropDown Then
                OK = True
            End If

            ' If agency or clinic controls are shown but nothing is chosen in them, the list is
            ' left empty.
            If OK Then
                ReferenceDictionary.FoodCenters.Load(Me.lstFoodCenter, AgencyID, ClinicID)
            End If

        End If
    End Sub
#End Region


#Region "LoadWicCategories"

    ''' <summary>
    ''' The category list is loaded with the IDs from IncludeWicCategoryIDs, which depend on the
    ''' InterfaceStyle or the report type.
    ''' </summary>
    Private Sub LoadWicCategories()
        ClearWicCategories()
        If Not Me.ShowWicCategoryListBox Then Exit Sub
        If Not Me.lstWicCategory.Enabled Then Exit Sub

        ReferenceDictionary.WicStatus.Load(Me.lstWicCategory, Me.IncludeWicCategoryIDs)

    End Sub
#End Region

#End Region

#Region "OnLoad"

    ''' <summary>
    ''' Nothing is loaded in the designer. At run time the order matters: grantees, agencies,
    ''' clinics and food centers each read the selection made by the step before.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Try
            MyBase.OnLoad(e)
            If WIC.Common.Utilities.DesignMode(Me) Then Exit Sub
            LoadYear()
            LoadMonths()
            LoadGrantees()
            LoadAgencies()
            LoadClinics()

            LoadWicCategories()
            LoadFoodCenters()

        Catch ex As System.Exception
            ' Any failure while loading, such as a service call error, is passed to
            ' HandleException instead of leaving OnLoad.
            HandleException(ex)

        End Try
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Returns True in the designer so BusinessRules is not consulted there; at run time the
    ''' business rule decides.
    ''' </summary>
    Private Function GetIncludeGranteesEnabled() As Boolean

        If WIC.Common.Utilities.DesignMode(Me) Then Return True

        Return BusinessRules.GetIncludeGranteesEnabled()

    End Function


#End Region


End Class
