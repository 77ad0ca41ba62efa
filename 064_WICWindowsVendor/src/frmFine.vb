' Lets a user assess a fine against a vendor for violations found at monitoring events, or view a
' fine already recorded. On load the form fills the staff picker, builds three grids from the
' column descriptor classes by reflection, and loads them through vendor service calls; new and
' edit modes take different paths. In new mode, CheckPreConditionsOK must run first because it
' fetches the monitoring events that LoadMonitoringVisits binds. Ticking an event updates
' mSelectedEventIDs and reloads the violations and the total fine. OK validates with Verify,
' serializes the fine and its violation rows to XML, saves them, and keeps the returned occurrence
' in mOccurence. In edit mode the saved events dataset is fetched once and shared between the
' events grid and the violations grid.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.WebServiceUI.Forms
Imports DRALENIA.BPDS


Public Class frmFine
#Region "dgvViolSummCols"
    ''' <summary>
    ''' Each field value is "header|mapping column". The part before the bar becomes the header
    ''' text, and the part after it becomes the column's Name and DataPropertyName. The Setup
    ''' methods read these fields by reflection in the order GetFields returns them, so adding a
    ''' field here adds a grid column.
    ''' </summary>
    Private Class dgvViolSummCols
        Public Shared Classification As String = "Class|CLASS"
        Public Shared Violations As String = "Count|VIOLATIONS"
        Public Shared LastOccurrence As String = "Last_Occurrence|LASTOCCURRENCEDATE"
    End Class

    Private Const VBCTableMappingName As String = "ViolationsByClassSummary"
    Private Const ClassMappingColumn As String = "CLASS"
    Private Const ClassHeaderText As String = "Class"
    Private Const CountMappingColumn As String = "VIOLATIONS"
    Private Const CountHeaderText As String = "Count"
    Private Const LastOccMappingColumn As String = "LASTOCCURRENCEDATE"
    Private Const LastOccHeaderText As String = "Last Occurrence"
#End Region
#Region "dgvMonCols"
    ''' <summary>
    ''' Descriptors for the monitoring events grid. A header starting with "_Chk_" makes a checkbox
    ''' column, and one starting with "___" makes a hidden column. For example, "___VisitID|VISITID"
    ''' gives a hidden column named VISITID, and "_Chk_Include|SELECT" gives a visible checkbox
    ''' column named SELECT.
    ''' </summary>
    Private Class dgvMonCols
        Public Shared ChkSelect As String = "_Chk_Include|SELECT"
        Public Shared VisitDate As String = "Date|VISITDATE"
        Public Shared EventDesc As String = "Description|EVENTDESC"
        Public Shared Violations As String = "Violations|VIOLATIONS"
        Public Shared VisitID As String = "___VisitID|VISITID"
    End Class

    ''' <summary>
    ''' Name of the table whose rows LoadMonitoringVisits checks in edit mode.
    ''' </summary>
    Private Const METableMappingName As String = "MonitoringEvents"
    Private Const SelectMappingColumn As String = "VISITID"
    Private Const SelectHeaderText As String = ""
    Private Const DateMappingColumn As String = "VISITDATE"
    Private Const DateHeaderText As String = "Date"
    Private Const EventDescMappingColumn As String = "EVENTDESC"
    Private Const EventDescHeaderText As String = "Description"
    Private Const ViolationsMappingColumn As String = "VIOLATIONS"
    Private Const ViolationsHeaderText As String = "Count"
#End Region
#Region "dgvViolCols"
    ''' <summary>
    ''' Descriptors for the violations grid. The VisitDate field maps to VIOLATIONDATE. The hidden
    ''' SUBSQPERIOD, VISITID and ViolationID columns carry the values that btnOK_Click and
    ''' LoadViolationsTable read back from the rows.
    ''' </summary>
    Private Class dgvViolCols
        Public Shared VisitDate As String = "Date|VIOLATIONDATE"
        Public Shared ViolationDesc As String = "Description|VIOLATIONDESC"
        Public Shared Classification As String = "Class|CLASS"
        Public Shared Occurrence As String = "Occurrence|OCCURRENCE"
        Public Shared Fine As String = "Fine|FINE"
        Public Shared SUBSQPERIOD As String = "___SUBSQPERIOD|SUBSQPERIOD"
        Public Shared VisitID As String = "___VisitID|VISITID"
        Public Shared ViolationID As String = "___ViolationID|ViolationID"
    End Class

    Private Const MVTableMappingName As String = "MonitoringViolations"
    Private Const Date2MappingColumn As String = "VISITDATE"
    Private Const Date2HeaderText As String = "Date"
    Private Const ViolationDescMappingColumn As String = "VIOLATIONDESC"
    Private Const ViolationDescHeaderText As String = "Description"
    Private Const Class2MappingColumn As String = "CLASS"
    Private Const Class2HeaderText As String = "Class"
    Private Const OccurrenceMappingColumn As String = "OCCURRENCE"
    Private Const OccurrenceHeaderText As String = "Occurrence"
    Private Const FineMappingColumn As String = "FINE"
    Private Const FineHeaderText As String = "Fine"
#End Region


#Region "****Class Level Variables****"

    ''' <summary>
    ''' Monitoring events fetched by CheckPreConditionsOK for mParentId; LoadMonitoringVisits binds
    ''' its first table in new mode.
    ''' </summary>
    Private mdsMonEventsWithViols As DataSet

    ''' <summary>
    ''' Saved events and violations for the current occurrence, fetched in edit mode by
    ''' LoadMonitoringVisits. The flag below lets LoadViolationsTable reuse this dataset instead of
    ''' calling the service again.
    ''' </summary>
    Private mdsRecordedFineData As DataSet
    Private mbRecordedFineDataRetrieved As Boolean = False
    ''' <summary>
    ''' Fine being shown or saved. It is rebuilt from the form in btnOK_Click and cleared in that
    ''' method's Finally block.
    ''' </summary>
    Private mFine As WIC.Vendor.VendorFine
    Private mFineViolItems As WIC.Vendor.FineViolations
    Private mFineViolItem As WIC.Vendor.FineViolation

    ''' <summary>
    ''' VISITID of the first saved violation row, set by LoadViolationsTable in edit mode and
    ''' matched by SelectSavedMonitoringVisit.
    ''' </summary>
    Private mAncestorID As Integer
    Private mVendorID As String
    Private mStampNumber As String
    Private mTradename As String
    ''' <summary>
    ''' Contract window passed to the summary and violations service calls. Only the first
    ''' constructor sets these and the vendor fields; the second leaves them at their default
    ''' values.
    ''' </summary>
    Private mContractStart As DateTime
    Private mContractEnd As DateTime

    ''' <summary>
    ''' VISITID values of the ticked monitoring events. dgvMonitoringEvents_CellContentClick keeps
    ''' this list free of duplicates, and LoadViolationsTable turns it into a quoted list.
    ''' </summary>
    Private mSelectedEventIDs As New ArrayList
    ''' <summary>
    ''' Sum of the fines parsed in ConvertOccurrenceFineValues in new mode, reset to 0 at the start
    ''' of each conversion.
    ''' </summary>
    Private mTotalFineAssessed As Decimal

    Private mTranslator As New Translator
    ''' <summary>
    ''' Collects validation failures in Verify. Verify sets it to Nothing when nothing is broken, so
    ''' btnOK_Click assigns a new Rules before each call.
    ''' </summary>
    Private BrokenRules As New Rules
    Private mClaimID As Integer

    Private dsDisqualifications As New DataSet
    ''' <summary>
    ''' Event passed in by the caller. When it is Nothing, CheckPreConditionsOK returns Nothing,
    ''' which the Boolean function yields as False.
    ''' </summary>
    Private mParentEvent As WIC.Vendor.Occurence
    ''' <summary>
    ''' Set by the CellEndEdit handler of either grid; btnCancel_Click only asks about saving when
    ''' this is True.
    ''' </summary>
    Private mDataGridUpdated As Boolean = False

    'Get a Reference to declared enter key
    Private Const EnterKey As String = "13"

    ''' <summary>
    ''' Backed by mAncestorFound. CheckPreConditionsOK sets it according to whether the monitoring
    ''' events query returned at least one row.
    ''' </summary>
    Public Overrides Property AncestorFound() As Boolean
        Get
            Return mAncestorFound
        End Get

        Set(ByVal Value As Boolean)
            mAncestorFound = Value
        End Set

    End Property
    Public Property ClaimID() As Integer
        Get
            Return mClaimID
        End Get
        Set(ByVal Value As Integer)
            mClaimID = Value
        End Set
    End Property
#End Region

#Region "****Constructor****"
    ''' <summary>
    ''' Constructor used when the vendor and contract window are known; they feed every vendor
    ''' service call that takes mVendorID, mContractStart or mContractEnd.
    ''' </summary>
    Public Sub New(ByVal VendorInfo As WIC.Vendor.VendorInfo, ByVal ContractStart As Date, _
          ByVal ContractEnd As Date, ByVal Icon As System.Drawing.Icon, ByVal parentEvent As WIC.Vendor.Occurence)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If Not Icon Is Nothing Then
            ' Clone gives the form its own Icon instance rather than sharing the caller's.
            Me.Icon = Icon.Clone
        End If
        mParentEvent = parentEvent
        mVendorID = VendorInfo.Vendor.VendorId
        mStampNumber = VendorInfo.Vendor.StampNumber
        mTradename = VendorInfo.Vendor.TradeName

        mContractStart = ContractStart
        mContractEnd = ContractEnd
    End Sub
    ''' <summary>
    ''' Lighter constructor that stores only the icon and parent event. The vendor ID, stamp number,
    ''' trade name and contract dates keep their default values.
    ''' </summary>
    Public Sub New(ByVal Icon As System.Drawing.Icon, ByVal parentEvent As WIC.Vendor.Occurence)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        If Not Icon Is Nothing Then
            Me.Icon = Icon.Clone
        End If
        mParentEvent = parentEvent


    End Sub
#End Region


#Region "****Form Load Methods and Helpers****"

    ''' <summary>
    ''' Applies the mode-specific state after the grids are set up and loaded, so its
    ''' SetControlsReadOnly call decides the final ReadOnly and Enabled state of all three grids.
    ''' New mode passes True, which leaves the grids editable and enables the date and staff
    ''' controls. Edit mode passes False, which makes the grids read-only and disables those inputs.
    ''' </summary>
    Private Sub Initialize()
        If Mode = FormModeTypeEnum.NewRecord Then

            SetControlsReadOnly(Me, True)
            ' A new fine starts dated today, with a zero total and no staff member, so Verify
            ' makes the user pick one.
            uccDateOfFine.Value = Date.Today
            txtTotalFineAssessed.Text = "$0.00"
            cboStaffMember.SelectedIndex = -1

            'Add new buttons
            btnOK.Visible = True
            btnCancel.Visible = True
            btnCancel.Text = "Cancel"

            'Create new fine object
            mFine = New WIC.Vendor.VendorFine

        Else
            SetControlsReadOnly(Me, False)

            'Load fine from db, if mode is edit
            Dim mTranslator As New Translator
            Dim mXMLstring As String
            mFine = New WIC.Vendor.VendorFine
            ' Edit mode reads the saved fine for the current occurrence as XML and fills mFine
            ' from it, then copies its date, amount and staff member into the controls.
            mXMLstring = ServiceInstance.VendorServices.GetVendorFineByID(mOccurence.OccurenceID)
            mTranslator.fromXML(mXMLstring, mFine)
            With mFine
                uccDateOfFine.Value = .FineDate
                txtTotalFineAssessed.Text = .FineAssessed
                ' PopulateStaffMember runs earlier in frmFine_Load, so the combo is already bound
                ' by UserId when this value is applied.
                cboStaffMember.SelectedValue = .StaffMember
            End With

            ' Hiding OK and relabelling Cancel as Close leaves edit mode view-only.
            btnOK.Visible = False
            btnCancel.Visible = True
            btnCancel.Text = "Close"

        End If

    End Sub

    ''' <summary>
    ''' Fills the staff combo with the users returned for the given permission and role arguments,
    ''' sorted by StaffMember. The combo displays StaffMember and stores UserId, which btnOK_Click
    ''' saves as the fine's staff member. If no users come back, the combo stays unbound. A service
    ''' error is passed to HandleException and the form carries on.
    ''' </summary>
    Private Sub PopulateStaffMember()
        'Get User Profile collection having permission        
        Dim staffUP As New WIC.Security.UserProfiles
        Dim translator As New Translator

        Try
            'Get users with permission Collect fine (632) and has Active (3) role.
            staffUP = WIC.ServiceAgents.Instance.SecurityServicesAgent.GetUsersWithPermission(632, 3, 0)
            If staffUP.Count > 0 Then
                staffUP.Sort("StaffMember", SortDirection.ASC)
                With cboStaffMember
                    ' A fresh BindingContext gives the combo its own position on the list, so its
                    ' selection is not shared with any other control bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = staffUP
                    .DisplayMember = "StaffMember"
                    .ValueMember = "UserId"
                End With
                ' No staff member is preselected after binding.
                cboStaffMember.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            staffUP = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the read-only violations-by-class summary grid from the dgvViolSummCols descriptors.
    ''' It then sizes the columns as fractions of the grid width: 25% class, 25% count and 49% last
    ''' occurrence date. Each of the three descriptor columns has its own Case, so the Case Else
    ''' branch is never reached for this grid.
    ''' </summary>
    Private Sub SetupViolationsSummaryGrid()
        Dim visible As Boolean
        Dim headerBreakArray() As String
        Dim headerText As String

        Dim dgvColumns() As Reflection.FieldInfo = GetType(dgvViolSummCols).GetFields
        With dgvSummary
            .Columns.Clear()
            For i% = 0 To dgvColumns.Length - 1
                ' Element 0 holds the header and element 1 the mapping column that becomes the
                ' column name.
                headerBreakArray = CStr(dgvColumns(i).GetValue(New dgvViolSummCols)).Split("|")
                If headerBreakArray(0).StartsWith("___") Then
                    visible = False
                Else
                    visible = True
                End If
                ' Underscores become spaces and "Chk" is blanked before trimming, so
                ' "Last_Occurrence" reads "Last Occurrence" and "___VisitID" reads "VisitID".
                headerText = (headerBreakArray(0)).Replace("__1", "").Replace("__2", "").Replace("_", " ").Replace("Chk", " ").Trim()
                If dgvColumns(i).GetValue(New dgvViolSummCols).StartsWith("_Chk_") Then
                    .Columns.Add(SetDGViewCheckBoxColumn(headerBreakArray(1), 0, visible, 0, headerText))
                Else
                    .Columns.Add(SetDGViewTextColumn(headerBreakArray(1), 0, visible, 0, headerText))
                End If
            Next

            .ReadOnly = True

            .AutoGenerateColumns = False
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            .MultiSelect = False
            .ShowCellToolTips = True
            .AllowUserToResizeRows = False
            'set header style
            Dim defaultCellStyle As New DataGridViewCellStyle
            With defaultCellStyle
                .ForeColor = SystemColors.Highlight
                ' Windows Forms paints a default cell style without a font in the grid's font (Mono paints none and stops).
                .Font = dgvSummary.Font
            End With
            .DefaultCellStyle = defaultCellStyle
            dgvSummary.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
            'set column-specific properties
            Dim col As DataGridViewColumn
            For i As Integer = 0 To .Columns.Count() - 1

                col = .Columns(i)
                'Align the column contents to the center
                Select Case i
                    ' Each Case expression looks a column up by its mapping name and compares its
                    ' Index with i. The branches therefore follow the column names, not the order
                    ' in which the columns were added.
                    Case .Columns(dgvViolSummCols.Classification.Split("|")(1)).Index
                        col.Width = CInt(.Width * 0.25)
                        col.SortMode = DataGridViewColumnSortMode.Automatic
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case .Columns(dgvViolSummCols.Violations.Split("|")(1)).Index
                        col.Width = CInt(.Width * 0.25)
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case .Columns(dgvViolSummCols.LastOccurrence.Split("|")(1)).Index
                        col.Width = CInt(.Width * 0.49)
                        col.DefaultCellStyle.Format = "d"
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case Else
                        col.DefaultCellStyle.Format = "#,##0"
                        col.ValueType = GetType(Integer)
                End Select
            Next
        End With
    End Sub

    ''' <summary>
    ''' Builds the monitoring events grid from dgvMonCols. In new mode the grid is left editable so
    ''' the SELECT checkboxes can be ticked; otherwise it is made read-only and disabled, but
    ''' Initialize runs later and re-enables all grids while keeping them read-only. Widths are 15%
    ''' select, 20% date, 40% description and 20% count. The hidden VISITID column falls to Case
    ''' Else and is typed as Integer.
    ''' </summary>
    Private Sub SetupMonitoringVisitsGrid()
        Dim visible As Boolean
        Dim headerBreakArray() As String
        Dim headerText As String

        Dim dgvColumns() As Reflection.FieldInfo = GetType(dgvMonCols).GetFields
        'set column properties
        With dgvMonitoringEvents
            .Columns.Clear()
            For i% = 0 To dgvColumns.Length - 1
                headerBreakArray = CStr(dgvColumns(i).GetValue(New dgvMonCols)).Split("|")
                If headerBreakArray(0).StartsWith("___") Then
                    visible = False
                Else
                    visible = True
                End If
                headerText = (headerBreakArray(0)).Replace("__1", "").Replace("__2", "").Replace("_", " ").Replace("Chk", " ").Trim()
                ' Only a header beginning with "_Chk_" yields a checkbox column; in dgvMonCols
                ' that is the SELECT column.
                If dgvColumns(i).GetValue(New dgvMonCols).StartsWith("_Chk_") Then
                    .Columns.Add(SetDGViewCheckBoxColumn(headerBreakArray(1), 0, visible, 0, headerText))
                Else
                    .Columns.Add(SetDGViewTextColumn(headerBreakArray(1), 0, visible, 0, headerText))
                End If
            Next

            If Mode = FormModeTypeEnum.NewRecord Then

                .ReadOnly = False
            Else
                .ReadOnly = True
                .Enabled = False
            End If
            .AutoGenerateColumns = False
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            .MultiSelect = False
            .ShowCellToolTips = True
            .AllowUserToResizeRows = False
            ' Full-row selection makes a click select the whole row, which is what Verify's
            ' SelectedRows check counts.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            'set column-specific properties
            Dim col As DataGridViewColumn
            For i As Integer = 0 To .Columns.Count() - 1

                col = .Columns(i)
                'Align the column contents to the center
                Select Case i
                    Case .Columns(dgvMonCols.ChkSelect.Split("|")(1)).Index
                        col.Width = CInt(.Width * 0.15)
                        col.SortMode = DataGridViewColumnSortMode.Automatic
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case .Columns(dgvMonCols.VisitDate.Split("|")(1)).Index
                        col.Width = CInt(.Width * 0.2)
                        col.DefaultCellStyle.Format = "d"
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case .Columns(dgvMonCols.EventDesc.Split("|")(1)).Index
                        col.Width = CInt(.Width * 0.4)
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case .Columns(dgvMonCols.Violations.Split("|")(1)).Index
                        col.Width = CInt(.Width * 0.2)
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case Else
                        col.DefaultCellStyle.Format = "#,##0"
                        col.ValueType = GetType(Integer)
                End Select
            Next
        End With
    End Sub

    ''' <summary>
    ''' Builds the read-only violations grid from dgvViolCols. The visible widths add up to the full
    ''' grid width: 15% date, 50% description, 10% class, 15% occurrence and 10% fine. The hidden
    ''' SUBSQPERIOD, VISITID and ViolationID columns fall to Case Else, which formats them as whole
    ''' numbers and types them as Integer.
    ''' </summary>
    Private Sub SetupViolationsGrid()
        Dim visible As Boolean
        Dim headerBreakArray() As String
        Dim headerText As String

        Dim dgvColumns() As Reflection.FieldInfo = GetType(dgvViolCols).GetFields

        With dgvViolations
            .Columns.Clear()
            For i% = 0 To dgvColumns.Length - 1
                headerBreakArray = CStr(dgvColumns(i).GetValue(New dgvViolCols)).Split("|")
                If headerBreakArray(0).StartsWith("___") Then
                    visible = False
                Else
                    visible = True
                End If
                headerText = (headerBreakArray(0)).Replace("__1", "").Replace("__2", "").Replace("_", " ").Replace("Chk", " ").Trim()
                If dgvColumns(i).GetValue(New dgvViolCols).StartsWith("_Chk_") Then
                    .Columns.Add(SetDGViewCheckBoxColumn(headerBreakArray(1), 0, visible, 0, headerText))
                Else
                    .Columns.Add(SetDGViewTextColumn(headerBreakArray(1), 0, visible, 0, headerText))
                End If
            Next

            .ReadOnly = True

            .AutoGenerateColumns = False
            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            .MultiSelect = False
            .ShowCellToolTips = True
            .AllowUserToResizeRows = False
            'set column-specific properties
            Dim col As DataGridViewColumn
            For i As Integer = 0 To .Columns.Count() - 1

                col = .Columns(i)
                'Align the column contents to the center
                Select Case i
                    ' The date column is named VIOLATIONDATE, taken from the dgvViolCols.VisitDate
                    ' descriptor.
                    Case .Columns(dgvViolCols.VisitDate.Split("|")(1)).Index
                        col.Width = CInt(.Width * 0.15)
                        col.DefaultCellStyle.Format = "d"
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case .Columns(dgvViolCols.ViolationDesc.Split("|")(1)).Index
                        col.Width = CInt(.Width * 0.5)
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case .Columns(dgvViolCols.Classification.Split("|")(1)).Index
                        col.Width = CInt(.Width * 0.1)
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case .Columns(dgvViolCols.Occurrence.Split("|")(1)).Index
                        col.Width = CInt(.Width * 0.15)
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case .Columns(dgvViolCols.Fine.Split("|")(1)).Index
                        col.Width = CInt(.Width * 0.1)
                        ' ConvertOccurrenceFineValues has already turned fine values into text, so
                        ' this format only affects cells that hold a number.
                        col.DefaultCellStyle.Format = "$#,##0.00"
                        col.SortMode = DataGridViewColumnSortMode.Automatic
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case Else
                        col.DefaultCellStyle.Format = "#,##0"
                        col.ValueType = GetType(Integer)
                End Select
            Next
        End With
    End Sub

    ''' <summary>
    ''' Creates a bound text column whose Name equals its DataPropertyName, which lets the Setup
    ''' methods and event handlers find columns and cells by mapping name, such as "VISITID". A
    ''' blank header falls back to the property name, and InputLen 0 leaves MaxInputLength at its
    ''' default. Every caller passes Width 0, so the column starts at its minimum width and the
    ''' Setup methods set the real width afterwards.
    ''' </summary>
    Private Function SetDGViewTextColumn(ByVal PropertyName As String, ByVal Width As Short, ByVal Visible As Boolean, Optional ByVal InputLen As Short = 0, Optional ByVal Header As String = "") As DataGridViewTextBoxColumn
        Dim TextCol As New DataGridViewTextBoxColumn
        Try
            'Assign default header = propertyname
            If Header.Trim = "" Then Header = PropertyName
            With TextCol
                .DataPropertyName = PropertyName
                .HeaderText = Header
                .Name = PropertyName
                ' Windows Forms takes a width below the minimum as the minimum (Mono refuses it).
                .Width = Math.Max(Width, .MinimumWidth)
                .Visible = Visible
                .SortMode = DataGridViewColumnSortMode.Automatic
                'assign maxchar length only if input length <> 0
                If InputLen > 0 Then .MaxInputLength = InputLen
            End With

        Catch ex As Exception
            Throw ex
        End Try
        Return TextCol
    End Function

    ''' <summary>
    ''' Creates a two-state bound checkbox column named after its mapping column. Unlike in
    ''' SetDGViewTextColumn, a blank header stays blank. TrueValue and FalseValue map ticks to
    ''' Boolean, and NullValue False shows a DBNull cell as unticked. The Resizable TriState
    ''' argument maps onto the grid's own tri-state and defaults to resizable.
    ''' </summary>
    Private Function SetDGViewCheckBoxColumn(ByVal PropertyName As String, ByVal Width As Short, ByVal Visible As Boolean, Optional ByVal InputLen As Short = 0, Optional ByVal Header As String = "", Optional ByVal Resizable As TriState = TriState.True) As DataGridViewCheckBoxColumn
        Dim ChkBoxCol As New DataGridViewCheckBoxColumn
        Try
            If Header.Trim = "" Then
            End If
            With ChkBoxCol
                .DataPropertyName = PropertyName
                .HeaderText = Header
                .Name = PropertyName
                ' Windows Forms takes a width below the minimum as the minimum (Mono refuses it).
                .Width = Math.Max(Width, .MinimumWidth)
                .Visible = Visible
                .SortMode = DataGridViewColumnSortMode.Automatic
                .ThreeState = False
                .TrueValue = True
                .FalseValue = False
                .IndeterminateValue = DBNull.Value
                .DefaultCellStyle.NullValue = False
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Select Case Resizable
                    Case TriState.True
                        .Resizable = DataGridViewTriState.True
                    Case TriState.False
                        .Resizable = DataGridViewTriState.False
                    Case Else
                        .Resizable = DataGridViewTriState.NotSet
                End Select
            End With

        Catch ex As Exception
            Throw ex
        End Try
        Return ChkBoxCol
    End Function

    ''' <summary>
    ''' Stretches the visible non-button columns of dgv in proportion to their current widths, so
    ''' that together with any button columns they fill the grid width. Nothing changes if the
    ''' visible columns already reach the grid width. Example: in a 500-pixel grid with columns of
    ''' 100 and 200, ratio is 200/300, so the columns grow by Floor(66.67) = 66 and Floor(133.33) =
    ''' 133, to 166 and 333. The sum is then 499, so the last pixel goes to the column that was
    ''' widest before resizing.
    ''' </summary>
    Private Sub AutospaceColumns(ByVal dgv As DataGridView)
        Const NullWidth As Integer = 0
        Dim newWidth As Integer = 0 'Will hold the total width of all columns
        Dim usedWidth As Integer = 0 'Will hold the total width of all of the
        Dim autoSizeWidth As Integer = 0
        'non-button columns
        Dim changeCol As DataGridViewColumn = Nothing
        Const scrollBarWidth = 0

        Try
            'Calculate the total non-button width
            For Each col As DataGridViewColumn In dgv.Columns
                If col.Visible = False Then Continue For
                'Add up the total column width
                newWidth += col.Width
                'If the column is not of a button type add up that size
                If col.CellType.ToString <> GetType(DataGridViewButtonCell).ToString Then
                    'Add up the total "used width"
                    usedWidth += col.Width
                    'If the current column is the first non-button column
                    'or if the current column is wider than the current
                    'set the column to be changed to the column that is wider.
                    If changeCol Is Nothing OrElse col.Width > changeCol.Width Then
                        ' The widest non-button column is kept to absorb the rounding remainder
                        ' later; on a tie, the first such column is kept.
                        changeCol = col
                    End If
                End If
            Next
            'If the total column width is narrower than the grid
            'then adjust the width of all non-buttons column so that the width is even
            If newWidth < dgv.Width - scrollBarWidth Then
                Dim ratio As Decimal
                newWidth = NullWidth
                'Get the ratio 
                ratio = (dgv.Width - scrollBarWidth - usedWidth) / usedWidth
                For Each col As DataGridViewColumn In dgv.Columns
                    If col.Visible = False Then Continue For
                    'For any non-button columns adjust the width of the column based on its percentage of the total width
                    If col.CellType.ToString <> GetType(DataGridViewButtonCell).ToString Then
                        ' Floor rounds each increase down; whatever the grid is still short after
                        ' the loop is added to changeCol below.
                        col.Width += CInt((Math.Floor(ratio * col.Width)))
                    End If
                    'Get the new width of the grid
                    newWidth += col.Width
                Next

                'In case the grid is still off in width one once, subtract the size different from
                'the widest non-button column
                changeCol.Width += dgv.Width - scrollBarWidth - newWidth
            End If
            dgv.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the counts of violations by class for the vendor within the contract window into the
    ''' summary grid, then stretches its columns. A Nothing result leaves the grid as it was, and
    ''' service errors go to HandleException.
    ''' </summary>
    Private Sub LoadViolationsSummary()
        Dim ds As New DataSet
        Try

            ds = ServiceInstance.VendorServices.GetViolationSummaryByClass(mVendorID, mContractStart, mContractEnd)

            If Not ds Is Nothing Then
                'Load grid with info
                With dgvSummary
                    .DataSource = ds.Tables(0)
                    .Refresh()
                    .ClearSelection()
                End With
                AutospaceColumns(dgvSummary)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ds = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Binds the monitoring events grid. New mode reuses the dataset that CheckPreConditionsOK
    ''' fetched and binds it only when its first table has rows. Edit mode fetches the saved events
    ''' for the current occurrence, caches them for LoadViolationsTable, and ticks every row.
    ''' </summary>
    Private Sub LoadMonitoringVisits()
        Dim ds As New DataSet
        Try
            If Mode = FormModeTypeEnum.NewRecord Then ' New mode

                'non save mode logic(get MonEventsWithViol from previous call)
                ds = mdsMonEventsWithViols

                If Not ds Is Nothing Then
                    If Not ds.Tables.Count = 0 Then
                        If Not ds.Tables(0).Rows.Count = 0 Then

                            'Load grid with info
                            With dgvMonitoringEvents
                                .DataSource = ds.Tables(0)
                                .Refresh()
                                .ClearSelection()
                            End With
                        End If
                    End If
                End If

            Else

                'save mode logic
                mdsRecordedFineData = ServiceInstance.VendorServices.GetSavedMonitoringEventsWithUnAssessedViolations(mVendorID, mOccurence.OccurenceID)
                ' Marks the cache as filled, so LoadViolationsTable, which frmFine_Load calls next
                ' in edit mode, uses this dataset instead of calling the service again.
                mbRecordedFineDataRetrieved = True

                ds = mdsRecordedFineData

                If Not ds Is Nothing Then
                    If Not ds.Tables.Count = 0 Then
                        ' Rows are counted in the MonitoringEvents table, while the first table of
                        ' the dataset is what gets bound below.
                        If Not ds.Tables(METableMappingName).Rows.Count = 0 Then


                            With dgvMonitoringEvents

                                .DataSource = ds.Tables(0)
                                Dim i As Integer

                                For i = 0 To .RowCount - 1

                                    ' Cells(0) is the column built from the first field that
                                    ' GetFields returned for dgvMonCols.
                                    .Rows(i).Cells(0).Value = True
                                Next

                                .Refresh()
                            End With

                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ds = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills the violations grid. In new mode it builds a quoted, parenthesised list from
    ''' mSelectedEventIDs and asks the service for the violations of those events within the
    ''' contract window. It then shows the total that the conversion computed; with nothing selected
    ''' it clears the grid and shows $0.00. In edit mode it reads the Violations table of the saved
    ''' events dataset, reusing the copy cached by LoadMonitoringVisits when there is one, and
    ''' records the first row's VISITID in mAncestorID.
    ''' </summary>
    Private Sub LoadViolationsTable()
        Dim ds As New DataSet
        Dim dtTable As DataTable
        Dim strEventIDs As String = String.Empty
        Dim iTotalEventIDs As Integer
        Dim i As Integer
        Try
            If Mode = FormModeTypeEnum.NewRecord Then
                If mSelectedEventIDs.Count > 0 Then 'assign list of eventids to be passed into proc

                    iTotalEventIDs = mSelectedEventIDs.Count()

                    ' One ID becomes "('5')". Three IDs 5, 7 and 9 become "('5', '7', '9')"
                    ' through the first, middle and last branches below.
                    If iTotalEventIDs = 1 Then

                        strEventIDs += "('" & mSelectedEventIDs(0) & "')"

                    Else
                        For i = 0 To iTotalEventIDs - 1

                            If i = 0 Then

                                strEventIDs = "('" & mSelectedEventIDs(i) & "', "

                            ElseIf i = iTotalEventIDs - 1 Then

                                strEventIDs += "'" & mSelectedEventIDs(i) & "')"

                            Else

                                strEventIDs += "'" & mSelectedEventIDs(i) & "', "

                            End If

                        Next
                    End If

                    'Get list of the violations for the selected monitoring events
                    ds = ServiceInstance.VendorServices.GetViolationsAssociatedMonitoringEvents(mVendorID, strEventIDs, mContractStart, mContractEnd)

                    'Load grid with info
                    If Not ds Is Nothing Then

                        'convert values from occurence table for datagrid
                        dtTable = ConvertOccurrenceFineValues(ds.Tables(0))

                        ' The conversion call above recomputes mTotalFineAssessed, so the total
                        ' text must be set after it.
                        txtTotalFineAssessed.Text = mTotalFineAssessed.ToString("$#,##0.00")

                        With dgvViolations
                            .DataSource = dtTable
                            .Refresh()
                            .ClearSelection()
                        End With

                        AutospaceColumns(dgvViolations)
                    End If
                Else
                    With dgvViolations
                        .DataSource = Nothing
                        .Refresh()
                    End With
                    txtTotalFineAssessed.Text = "$0.00"
                End If

            Else

                If mbRecordedFineDataRetrieved Then
                    ds = mdsRecordedFineData
                Else
                    'Get list of the monitoring events for a particular vendor
                    ds = ServiceInstance.VendorServices.GetSavedMonitoringEventsWithUnAssessedViolations(mVendorID, mOccurence.OccurenceID)
                End If

                If Not ds Is Nothing Then
                    If Not ds.Tables.Count = 0 Then

                        If Not ds.Tables("Violations").Rows.Count = 0 Then

                            ' Only the first violation row's VISITID is kept, for
                            ' SelectSavedMonitoringVisit to tick the matching event.
                            mAncestorID = CInt(ds.Tables("Violations").Rows(0).Item(dgvViolCols.VisitID.Split("|")(1)).ToString)

                            'convert values from occurence table for datagrid
                            dtTable = ConvertOccurrenceFineValues(ds.Tables("Violations"))

                            'Load grid with info
                            With dgvViolations
                                .DataSource = dtTable
                                .Refresh()
                                .ClearSelection()
                            End With

                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ds = Nothing
            dtTable = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites the OCCURRENCE and FINE cells of data in place as display text and returns the same
    ''' table. New mode expects OCCURRENCE as "occurrence,fine" text; it splits it, formats the fine
    ''' as currency and adds it to mTotalFineAssessed. A DBNull OCCURRENCE, or a missing fine part,
    ''' leaves the cells blank. Edit mode blanks zero fines, formats the others, and adds an English
    ''' ordinal suffix to the occurrence count.
    ''' </summary>
    Private Function ConvertOccurrenceFineValues(ByVal data As DataTable) As DataTable
        Try
            If Mode = FormModeTypeEnum.NewRecord Then
                Dim fineDecimal As Decimal
                Dim data_Row As DataRow
                ' Resetting first means each reload totals only the rows of the current selection.
                mTotalFineAssessed = 0 'Reset total fine assessed

                For Each data_Row In data.Rows

                    If data_Row.Item(dgvViolCols.Occurrence.Split("|")(1)) Is DBNull.Value Then
                        data_Row.Item(dgvViolCols.Occurrence.Split("|")(1)) = ""
                        data_Row.Item(dgvViolCols.Fine.Split("|")(1)) = ""
                    Else
                        Dim occText As String = data_Row.Item(dgvViolCols.Occurrence.Split("|")(1))
                        Dim occs As String() = occText.Split(CChar(","))

                        ' For example, "1st,40" leaves OCCURRENCE as "1st", sets FINE to "$40.00"
                        ' and adds 40 to the total.
                        data_Row.Item(dgvViolCols.Occurrence.Split("|")(1)) = occs(0)

                        'Calculate total fine 
                        If occs.Count > 1 AndAlso occs(1).Trim <> "" Then
                            fineDecimal = CType(occs(1), Decimal)
                            data_Row.Item(dgvViolCols.Fine.Split("|")(1)) = fineDecimal.ToString("$#,##0.00")
                            mTotalFineAssessed += fineDecimal
                        Else
                            data_Row.Item(dgvViolCols.Fine.Split("|")(1)) = ""
                        End If
                    End If

                Next


            Else
                Dim fineAssessed As Decimal
                Dim data_Row As DataRow

                For Each data_Row In data.Rows

                    ' In edit mode FINE holds a number, which is read here as Decimal before being
                    ' replaced by its text.
                    fineAssessed = data_Row.Item(dgvViolCols.Fine.Split("|")(1))

                    'Convert zeros to blanks
                    If fineAssessed = 0 Then
                        data_Row.Item(dgvViolCols.Fine.Split("|")(1)) = ""
                    Else
                        data_Row.Item(dgvViolCols.Fine.Split("|")(1)) = fineAssessed.ToString("$#,##0.00")
                    End If

                    Dim strOccurrenceCount As String = data_Row.Item(dgvViolCols.Occurrence.Split("|")(1))
                    ' The suffix follows the last digit, and the exact values "11", "12" and "13"
                    ' take "th". So 1 gives "1st", 12 gives "12th", 22 gives "22nd" and 10 gives
                    ' "10th", while a count of "0" is blanked.
                    Dim occurrenceOrdinal As String = strOccurrenceCount.Substring(strOccurrenceCount.Length - 1, 1)
                    'convert to ordinal value
                    Select Case occurrenceOrdinal
                        Case "0"
                            If strOccurrenceCount = "0" Then
                                data_Row.Item(dgvViolCols.Occurrence.Split("|")(1)) = ""
                            Else
                                data_Row.Item(dgvViolCols.Occurrence.Split("|")(1)) = strOccurrenceCount + "th"
                            End If
                        Case "1"
                            If strOccurrenceCount = "11" Then
                                data_Row.Item(dgvViolCols.Occurrence.Split("|")(1)) = strOccurrenceCount + "th"
                            Else
                                data_Row.Item(dgvViolCols.Occurrence.Split("|")(1)) = strOccurrenceCount + "st"
                            End If
                        Case "2"
                            If strOccurrenceCount = "12" Then
                                data_Row.Item(dgvViolCols.Occurrence.Split("|")(1)) = strOccurrenceCount + "th"
                            Else
                                data_Row.Item(dgvViolCols.Occurrence.Split("|")(1)) = strOccurrenceCount + "nd"
                            End If
                        Case "3"
                            If strOccurrenceCount = "13" Then
                                data_Row.Item(dgvViolCols.Occurrence.Split("|")(1)) = strOccurrenceCount + "th"
                            Else
                                data_Row.Item(dgvViolCols.Occurrence.Split("|")(1)) = strOccurrenceCount + "rd"
                            End If
                        Case Else
                            data_Row.Item(dgvViolCols.Occurrence.Split("|")(1)) = strOccurrenceCount + "th"
                    End Select

                Next
            End If


            Return data
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Ticks and locks the checkbox of the event row whose VISITID equals mAncestorID, and unticks
    ''' every other row.
    ''' </summary>
    Private Sub SelectSavedMonitoringVisit()

        Dim rowIndex As Integer
        Dim rowCount As Integer
        Dim chkCell As DataGridViewCheckBoxCell
        Try
            rowCount = dgvMonitoringEvents.RowCount()
            For rowIndex = 0 To rowCount - 1
                chkCell = dgvMonitoringEvents.Rows(rowIndex).Cells(dgvMonCols.ChkSelect.Split("|")(1))
                If dgvMonitoringEvents.Rows(rowIndex).Cells(dgvMonCols.VisitID.Split("|")(1)).Value = mAncestorID Then
                    chkCell.Value = True
                    chkCell.ReadOnly = True
                Else
                    chkCell.Value = False

                End If
            Next


        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Passing True makes all three grids editable and enables the date and staff controls; passing
    ''' False makes the grids read-only and disables those controls. The grids themselves are always
    ''' left enabled.
    ''' </summary>
    Public Sub SetControlsReadOnly(ByVal Parent As Control, ByVal enabled As Boolean)
        dgvMonitoringEvents.Enabled = True
        dgvSummary.Enabled = True
        dgvViolations.Enabled = True
        dgvMonitoringEvents.ReadOnly = Not enabled
        dgvSummary.ReadOnly = Not enabled
        dgvViolations.ReadOnly = Not enabled

        uccDateOfFine.Enabled = enabled
        cboStaffMember.Enabled = enabled

    End Sub
#End Region

#Region "****Verification Methods****"

    Private Sub Verify()
        ' ****************************************************************************************************'
        ' This Rules method checks the required selections and values on the form and collects the broken    '
        ' rules.                                                                                              '
        ' ****************************************************************************************************'

        Dim rm As New WIC.Common.ResourceManager

        Cursor = Cursors.WaitCursor
        ' BrokenRules must already be a Rules instance here; btnOK_Click creates one because a
        ' previous successful Verify set it to Nothing.
        BrokenRules.Clear()

        ClearHalo()

        Try
            'See if anything is selected
            If Me.dgvMonitoringEvents.SelectedRows.Count = 0 Then
                BrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10041).Replace("{Control Label}", "Monitoring Events datagrid"), "", dgvMonitoringEvents.Tag)
            ElseIf IsNumeric(Me.txtTotalFineAssessed.Text) And CSng(Me.txtTotalFineAssessed.Text) = 0 Then
                BrokenRules.Add(Rule.LevelTypeEnum.Error, "A monitoring event with a fineable violation must be selected", "", dgvMonitoringEvents.Tag)
            End If

            'check date of fine
            If uccDateOfFine.Value Is DBNull.Value Then
                BrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032).Replace("{Control Label}", lblDateOfFine.Text), "", uccDateOfFine.Tag)
            ElseIf uccDateOfFine.Value > Date.Today Then
                BrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10516).Replace("{Control Label}", lblDateOfFine.Text), "", uccDateOfFine.Tag)
            End If

            If cboStaffMember.SelectedIndex = -1 Then
                BrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10041).Replace("{Control Label}", lblStaffMember.Text), "", cboStaffMember.Tag)
            End If


        Catch ex As Exception
            ' An error raised while checking becomes a broken rule itself, so it is reported the
            ' same way as the others.
            BrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            Cursor = Cursors.Arrow
            rm = Nothing
            ' Throwing from Finally hands all broken rules to the caller as one
            ' FormVerificationException. btnOK_Click's Catch passes it to HandleException, so
            ' nothing is saved.
            If BrokenRules.Count > 0 Then
                Me.Focus()
                Throw New FormVerificationException(BrokenRules)
            Else
                BrokenRules = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Counts the rows of the events grid whose SELECT checkbox is True.
    ''' </summary>
    Public Function CheckCheckboxes() As Integer
        Dim iCount As Integer = 0

        Dim row As Integer
        Dim totalRow As Integer
        totalRow = dgvMonitoringEvents.RowCount()
        For row = 0 To totalRow - 1
            If dgvMonitoringEvents.Rows(row).Cells(dgvMonCols.ChkSelect.Split("|")(1)).Value = True Then
                iCount += 1
            End If
        Next

        Return iCount
    End Function

    ''' <summary>
    ''' Fetches the monitoring events for mParentId and keeps them for LoadMonitoringVisits, so in
    ''' new mode this must run before the form loads. It returns False when mParentEvent is Nothing,
    ''' since Nothing converts to False. Otherwise it returns AncestorFound in new mode, and True in
    ''' edit mode even when no events came back.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean
        mdsMonEventsWithViols = ServiceInstance.VendorServices.GetMonitoringEvents(mParentId)

        If Not mdsMonEventsWithViols Is Nothing AndAlso mdsMonEventsWithViols.Tables.Count > 0 AndAlso mdsMonEventsWithViols.Tables(0).Rows.Count > 0 Then
            AncestorFound = True
        Else
            AncestorFound = False
        End If

        If mParentEvent Is Nothing Then
            Return Nothing
        End If


        If Mode = FormModeTypeEnum.NewRecord Then

            If AncestorFound = True Then
                Return True
            Else
                Return False
            End If

        Else
            Return True
        End If
    End Function

#End Region

#Region "****Form Event Methods****"

    ''' <summary>
    ''' Loads in a fixed order. Staff members come before Initialize so an edit-mode staff value can
    ''' be selected. Monitoring events come before the violations so edit mode reuses the cached
    ''' dataset. Initialize runs last so its grid ReadOnly and Enabled settings win. In new mode the
    ''' violations grid stays empty until an event is ticked.
    ''' </summary>
    Private Sub frmFine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor

        ' Help opens at a topic ID inside the help file resolved under the application's base
        ' directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICVendor, HelpIntegration.MainExecutableModeEnum.WICVendor)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "30800")

        Try

            'Get staff members from user profile   
            PopulateStaffMember()

            SetupMonitoringVisitsGrid()
            LoadMonitoringVisits()

            SetupViolationsSummaryGrid()
            LoadViolationsSummary()

            SetupViolationsGrid()
            If Mode <> FormModeTypeEnum.NewRecord Then
                LoadViolationsTable()
            End If
            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Validates the form, builds the fine and its violations, saves them, and closes with OK. A
    ''' failed Verify throws before anything is built; that error, or any save error, goes to
    ''' HandleException and the form stays open. The violation list is built from every row of the
    ''' violations grid, which in new mode holds only the violations of ticked events.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Cursor = Cursors.WaitCursor

        Dim bCheckCheckBox As Boolean = False
        Dim row, totalRow As Integer
        Dim violationOccurrence As String
        Dim xmlFine As String
        Dim xmlFineViolations As String
        Dim xmlResults As String
        Dim newOccurrence As New WIC.Vendor.FollowupActivity
        Dim xmlTranslator As New Translator

        xmlFine = String.Empty
        xmlFineViolations = String.Empty
        xmlResults = String.Empty

        Try
            BrokenRules = New Rules
            Verify()

            'Populate Occurrence
            mFine = New WIC.Vendor.VendorFine
            ' A new VendorFine replaces any fine loaded in edit mode, and its amount is the
            ' formatted text of the total box.
            With mFine
                .VendorID = mOccurence.VendorId
                .FineDate = uccDateOfFine.Value
                .FineAssessed = txtTotalFineAssessed.Text
                .StaffMember = cboStaffMember.SelectedValue
                ' Both the create and the modify user are the identity name of the current thread
                ' principal.
                .CreateUserID = System.Threading.Thread.CurrentPrincipal.Identity.Name
                .ModifyUserID = System.Threading.Thread.CurrentPrincipal.Identity.Name
            End With

            'Serialize object to xml
            mTranslator = New Translator
            xmlTranslator.toXML(mFine, xmlFine)

            'check for selected checkboxes only
            With dgvMonitoringEvents
                ' Violation rows are gathered only if at least one event is ticked; this loop
                ' stops at the first ticked row.
                totalRow = .Rows.Count()
                For row = 0 To totalRow - 1
                    If .Rows(row).Cells(dgvMonCols.ChkSelect.Split("|")(1)).Value = True Then
                        bCheckCheckBox = True
                        Exit For
                    End If
                Next
            End With

            'perform if at least one checkbox is selected
            If bCheckCheckBox Then
                mFineViolItems = New WIC.Vendor.FineViolations

                'loop thru the datagrid and populate fine object
                With dgvViolations
                    totalRow = .Rows.Count()
                    For row = 0 To totalRow - 1
                        ' OCCURRENCE holds display text such as "3rd" or "10th", and dropping the
                        ' last two characters gives 3 or 10. Text shorter than two characters,
                        ' such as the blank shown for a zero count, gives 0.
                        violationOccurrence = CStr(.Rows(row).Cells(dgvViolCols.Occurrence.Split("|")(1)).Value)
                        mFineViolItem = New WIC.Vendor.FineViolation
                        With mFineViolItem
                            'get rid of ordinal value attached to occurrencecount
                            .ViolationID = CInt(dgvViolations.Rows(row).Cells(dgvViolCols.ViolationID.Split("|")(1)).Value)
                            If violationOccurrence.Length >= 2 Then
                                .Occurrence = CInt(IIf((violationOccurrence.Length < 2), 0, violationOccurrence.Substring(0, violationOccurrence.Length - 2)))
                            Else
                                .Occurrence = 0
                            End If
                            ' A blank SUBSQPERIOD becomes 0.
                            .SubsequentPeriod = CInt(IIf(dgvViolations.Rows(row).Cells(dgvViolCols.SUBSQPERIOD.Split("|")(1)).Value.ToString.Length = 0, 0, dgvViolations.Rows(row).Cells(dgvViolCols.SUBSQPERIOD.Split("|")(1)).Value))
                            ' A blank FINE, the display form of a zero fine, becomes 0; otherwise
                            ' currency text such as "$40.00" is converted with CDec.
                            .FineAmount = CDec(IIf(dgvViolations.Rows(row).Cells(dgvViolCols.Fine.Split("|")(1)).Value = String.Empty, 0, dgvViolations.Rows(row).Cells(dgvViolCols.Fine.Split("|")(1)).Value))
                        End With
                        mFineViolItems.Add(mFineViolItem)
                    Next
                End With

            End If

            'Serialize object to xml
            mTranslator = New Translator
            xmlTranslator.toXML(mFineViolItems, xmlFineViolations)

            ' The service receives the occurrence start date, the parent ID, whether the parent is
            ' an event, and both XML documents. It returns the resulting occurrence as XML.
            xmlResults = CType(ServiceInstance.VendorServices.SaveVendorFine(mOccurence.StartDate, mParentId, mParentIsAnEvent, xmlFine, xmlFineViolations), String)

            'Deserialize xml to object
            mTranslator = New Translator
            ' The returned XML is read into a FollowupActivity, which then replaces mOccurence.
            xmlTranslator.fromXML(xmlResults, newOccurrence)

            'global occurrence 
            mOccurence = newOccurrence

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
            ' The Finally block releases the fine objects whether or not the save succeeded.
            xmlTranslator = Nothing
            newOccurrence = Nothing
            mFine = Nothing
            mFineViolItems = Nothing
            mFineViolItem = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Asks about saving only when a grid cell edit has finished since the form opened; otherwise
    ''' the form closes with Cancel at once.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        'Execute the btnok click event if the user clicks yes to save the data
        If mDataGridUpdated Then
            ' The style values add up: AbortRetryIgnore (2) plus OKCancel (1) gives 3, the
            ' YesNoCancel button set, so the answer is Yes, No or Cancel.
            Select Case MsgBox("Would you like to save your changes?", MsgBoxStyle.Question + vbAbortRetryIgnore + vbOKCancel, Me.Text)
                Case MsgBoxResult.Yes
                    ' Yes runs the OK path, which validates and saves; on a validation error the
                    ' form stays open.
                    btnOK.PerformClick()
                Case MsgBoxResult.No
                    Me.DialogResult = DialogResult.Cancel
                    Me.Close()
                ' Cancel leaves the form open with nothing changed.
                Case MsgBoxResult.Cancel
                Case Else

            End Select
        Else
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Selecting the whole value on entry lets typing replace the date.
    ''' </summary>
    Private Sub uccDateOfFine_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccDateOfFine.Enter
        Me.uccDateOfFine.SelectAll()
    End Sub
    Private Sub dgvMonitoringEvents_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMonitoringEvents.CellContentClick
        'keeps the list of selected events in step with the checkboxes and reloads the violations

        Try
            Dim vicasID As Integer
            Dim selection As Boolean = False


            ' EndEdit commits the checkbox click, so the cell Value read below reflects the new
            ' tick state.
            dgvMonitoringEvents.EndEdit()


            ' A header click has RowIndex -1 and skips the selection update, but the violations
            ' still reload below.
            If e.RowIndex >= 0 Then

                If dgvMonitoringEvents.RowCount > 0 Then
                    vicasID = CInt(dgvMonitoringEvents.Rows(e.RowIndex).Cells(dgvMonCols.VisitID.Split("|")(1)).Value)

                    If dgvMonitoringEvents.Rows(e.RowIndex).Cells(dgvMonCols.ChkSelect.Split("|")(1)).Value = True Then
                        selection = True
                        ' The list holds each VISITID once, so ticking twice, or unticking an ID
                        ' that is not in the list, leaves it unchanged.
                        If Not mSelectedEventIDs.Contains(vicasID) Then
                            mSelectedEventIDs.Add(vicasID)
                        End If
                    Else
                        selection = False
                        If mSelectedEventIDs.Contains(vicasID) Then
                            mSelectedEventIDs.Remove(vicasID)
                        End If
                    End If
                End If

                With dgvMonitoringEvents 'only the display, visitID is hidden.
                    .Rows(e.RowIndex).Cells(dgvMonCols.ChkSelect.Split("|")(1)).Value = selection
                End With
            End If

            ' The violations and the total are reloaded for the current selection after every
            ' click.
            LoadViolationsTable()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Tab moves focus to the violations grid, and Shift+Tab moves it to the Cancel button.
    ''' </summary>
    Private Sub dgvMonitoringEvents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvMonitoringEvents.KeyDown
        If e.Shift = False And e.KeyCode = Keys.Tab Then
            dgvViolations.Focus()
        ElseIf e.Shift = True And e.KeyCode = Keys.Tab Then
            Me.btnCancel.Focus()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Tab moves focus on to the fine date, and Shift+Tab moves it back to the events grid.
    ''' </summary>
    Private Sub dgvViolations_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvViolations.KeyDown
        If e.Shift = False And e.KeyCode = Keys.Tab Then
            uccDateOfFine.Focus()
        ElseIf e.Shift = True And e.KeyCode = Keys.Tab Then
            dgvMonitoringEvents.Focus()
        Else

        End If
    End Sub


    ''' <summary>
    ''' Any finished cell edit marks the form as changed for btnCancel_Click.
    ''' </summary>
    Private Sub dgvMonitoringEvents_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMonitoringEvents.CellEndEdit
        mDataGridUpdated = True
    End Sub

    Private Sub dgvViolations_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvViolations.CellEndEdit
        mDataGridUpdated = True
    End Sub

#End Region


End Class
